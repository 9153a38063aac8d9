Partial Class frmPreciosTipoVenta
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreciosTipoVenta))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bt_8 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.bt_9 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.bt_6 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.bt_5 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.bt_4 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.bt_2 = New System.Windows.Forms.Button()
        Me.bt_3 = New System.Windows.Forms.Button()
        Me.bt_7 = New System.Windows.Forms.Button()
        Me.seccion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdContinuar = New System.Windows.Forms.Button()
        Me.cmdCancelarDescuento = New System.Windows.Forms.Button()
        Me.cmdAceptarDescuento = New System.Windows.Forms.Button()
        Me.frPrecioNuevo = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDescuento = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.frGuardar = New System.Windows.Forms.Panel()
        Me.gridSeleccionados = New System.Windows.Forms.DataGridView()
        Me.NombreSel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PrecioSel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.codSeleccionados = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.familia = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NomTipoVenta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.descuento = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TipoVentaSel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bt_1 = New System.Windows.Forms.Button()
        Me.codInterno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.frBusquedas = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ct_buscar_n = New System.Windows.Forms.TextBox()
        Me.ct_buscar_c = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ImagenTitulo = New System.Windows.Forms.Button()
        Me.bt_0 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.bt_ce = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Bandera = New System.Windows.Forms.PictureBox()
        Me.LblInfo_Zoom2 = New System.Windows.Forms.Label()
        Me.lblInfo_bandera = New System.Windows.Forms.Label()
        Me.LblInfo_Zoom1 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.cmd_Ayuda = New System.Windows.Forms.Button()
        Me.LblInfo_Zoom4 = New System.Windows.Forms.Label()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.lblFamilia = New System.Windows.Forms.Label()
        Me.panelFamilias = New PanelTactil2017.PanelTactil()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fr_SeparacionH2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.cmdSalirAlta = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.lbIdiomas = New System.Windows.Forms.ListBox()
        Me.fr_Zoom4 = New System.Windows.Forms.Button()
        Me.fr_Zoom3 = New System.Windows.Forms.Button()
        Me.fr_Zoom2 = New System.Windows.Forms.Button()
        Me.fr_Zoom1 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.fr_cabecera = New System.Windows.Forms.Panel()
        Me.lblSalon = New System.Windows.Forms.Label()
        Me.frAlta = New System.Windows.Forms.Panel()
        Me.cmdPedido = New System.Windows.Forms.Button()
        Me.cmdRecogida = New System.Windows.Forms.Button()
        Me.cmdLLevar = New System.Windows.Forms.Button()
        Me.cmdLocal = New System.Windows.Forms.Button()
        Me.PanelTeclado = New System.Windows.Forms.Panel()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.gridProductos = New System.Windows.Forms.DataGridView()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Precio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Frame4 = New System.Windows.Forms.Panel()
        Me.LblInfo_Zoom3 = New System.Windows.Forms.Label()
        Me.frPrecioNuevo.SuspendLayout()
        Me.frGuardar.SuspendLayout()
        CType(Me.gridSeleccionados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frBusquedas.SuspendLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.fr_cabecera.SuspendLayout()
        Me.frAlta.SuspendLayout()
        Me.PanelTeclado.SuspendLayout()
        CType(Me.gridProductos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_8
        '
        Me.bt_8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_8.Image = CType(resources.GetObject("bt_8.Image"), System.Drawing.Image)
        Me.bt_8.Location = New System.Drawing.Point(822, 14)
        Me.bt_8.Name = "bt_8"
        Me.bt_8.Size = New System.Drawing.Size(60, 60)
        Me.bt_8.TabIndex = 263
        Me.bt_8.Tag = "MANDO"
        Me.bt_8.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(203, 132)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(60, 60)
        Me.Button24.TabIndex = 305
        Me.Button24.Tag = "?"
        Me.Button24.Text = "?"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'bt_9
        '
        Me.bt_9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_9.Image = CType(resources.GetObject("bt_9.Image"), System.Drawing.Image)
        Me.bt_9.Location = New System.Drawing.Point(881, 14)
        Me.bt_9.Name = "bt_9"
        Me.bt_9.Size = New System.Drawing.Size(60, 60)
        Me.bt_9.TabIndex = 264
        Me.bt_9.Tag = "VOLAR"
        Me.bt_9.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(22, 14)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(60, 60)
        Me.Button25.TabIndex = 304
        Me.Button25.Tag = "§"
        Me.Button25.Text = "§"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'bt_6
        '
        Me.bt_6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_6.Image = CType(resources.GetObject("bt_6.Image"), System.Drawing.Image)
        Me.bt_6.Location = New System.Drawing.Point(881, 73)
        Me.bt_6.Name = "bt_6"
        Me.bt_6.Size = New System.Drawing.Size(60, 60)
        Me.bt_6.TabIndex = 265
        Me.bt_6.Tag = "MATACO"
        Me.bt_6.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(144, 132)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(60, 60)
        Me.Button26.TabIndex = 303
        Me.Button26.Tag = "/"
        Me.Button26.Text = "/"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'bt_5
        '
        Me.bt_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_5.Image = CType(resources.GetObject("bt_5.Image"), System.Drawing.Image)
        Me.bt_5.Location = New System.Drawing.Point(822, 73)
        Me.bt_5.Name = "bt_5"
        Me.bt_5.Size = New System.Drawing.Size(60, 60)
        Me.bt_5.TabIndex = 266
        Me.bt_5.Tag = "MACO"
        Me.bt_5.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(85, 132)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(60, 60)
        Me.Button27.TabIndex = 302
        Me.Button27.Tag = "¿"
        Me.Button27.Text = "¿"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'bt_4
        '
        Me.bt_4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_4.Image = CType(resources.GetObject("bt_4.Image"), System.Drawing.Image)
        Me.bt_4.Location = New System.Drawing.Point(763, 73)
        Me.bt_4.Name = "bt_4"
        Me.bt_4.Size = New System.Drawing.Size(60, 60)
        Me.bt_4.TabIndex = 267
        Me.bt_4.Tag = "VACA"
        Me.bt_4.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(27, 132)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(60, 60)
        Me.Button28.TabIndex = 301
        Me.Button28.Tag = "?"
        Me.Button28.Text = "?"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'bt_2
        '
        Me.bt_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_2.Image = CType(resources.GetObject("bt_2.Image"), System.Drawing.Image)
        Me.bt_2.Location = New System.Drawing.Point(822, 132)
        Me.bt_2.Name = "bt_2"
        Me.bt_2.Size = New System.Drawing.Size(60, 60)
        Me.bt_2.TabIndex = 269
        Me.bt_2.Tag = "GALLO"
        Me.bt_2.UseVisualStyleBackColor = True
        '
        'bt_3
        '
        Me.bt_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_3.Image = CType(resources.GetObject("bt_3.Image"), System.Drawing.Image)
        Me.bt_3.Location = New System.Drawing.Point(881, 132)
        Me.bt_3.Name = "bt_3"
        Me.bt_3.Size = New System.Drawing.Size(60, 60)
        Me.bt_3.TabIndex = 270
        Me.bt_3.Tag = "GRANJA"
        Me.bt_3.UseVisualStyleBackColor = True
        '
        'bt_7
        '
        Me.bt_7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_7.Image = CType(resources.GetObject("bt_7.Image"), System.Drawing.Image)
        Me.bt_7.Location = New System.Drawing.Point(763, 14)
        Me.bt_7.Name = "bt_7"
        Me.bt_7.Size = New System.Drawing.Size(60, 60)
        Me.bt_7.TabIndex = 271
        Me.bt_7.Tag = "NIDO"
        Me.bt_7.UseVisualStyleBackColor = True
        '
        'seccion
        '
        Me.seccion.DataPropertyName = "seccion"
        Me.seccion.HeaderText = "col"
        Me.seccion.Name = "seccion"
        Me.seccion.ReadOnly = True
        Me.seccion.Visible = False
        '
        'cmdContinuar
        '
        Me.cmdContinuar.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdContinuar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdContinuar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdContinuar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdContinuar.Location = New System.Drawing.Point(334, 4)
        Me.cmdContinuar.Name = "cmdContinuar"
        Me.cmdContinuar.Size = New System.Drawing.Size(95, 25)
        Me.cmdContinuar.TabIndex = 710
        Me.cmdContinuar.Text = "Continuar >>"
        Me.cmdContinuar.UseVisualStyleBackColor = False
        '
        'cmdCancelarDescuento
        '
        Me.cmdCancelarDescuento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdCancelarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancelarDescuento.Image = CType(resources.GetObject("cmdCancelarDescuento.Image"), System.Drawing.Image)
        Me.cmdCancelarDescuento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdCancelarDescuento.Location = New System.Drawing.Point(3, 36)
        Me.cmdCancelarDescuento.Name = "cmdCancelarDescuento"
        Me.cmdCancelarDescuento.Size = New System.Drawing.Size(231, 54)
        Me.cmdCancelarDescuento.TabIndex = 709
        Me.cmdCancelarDescuento.Text = "Cancelar"
        Me.cmdCancelarDescuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancelarDescuento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdCancelarDescuento.UseVisualStyleBackColor = False
        '
        'cmdAceptarDescuento
        '
        Me.cmdAceptarDescuento.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdAceptarDescuento.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAceptarDescuento.Image = CType(resources.GetObject("cmdAceptarDescuento.Image"), System.Drawing.Image)
        Me.cmdAceptarDescuento.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdAceptarDescuento.Location = New System.Drawing.Point(233, 36)
        Me.cmdAceptarDescuento.Name = "cmdAceptarDescuento"
        Me.cmdAceptarDescuento.Size = New System.Drawing.Size(229, 54)
        Me.cmdAceptarDescuento.TabIndex = 708
        Me.cmdAceptarDescuento.Text = "Guardar Borrados"
        Me.cmdAceptarDescuento.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAceptarDescuento.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAceptarDescuento.UseVisualStyleBackColor = False
        '
        'frPrecioNuevo
        '
        Me.frPrecioNuevo.Controls.Add(Me.cmdContinuar)
        Me.frPrecioNuevo.Controls.Add(Me.Label3)
        Me.frPrecioNuevo.Controls.Add(Me.txtDescuento)
        Me.frPrecioNuevo.Location = New System.Drawing.Point(5, 2)
        Me.frPrecioNuevo.Name = "frPrecioNuevo"
        Me.frPrecioNuevo.Size = New System.Drawing.Size(457, 32)
        Me.frPrecioNuevo.TabIndex = 711
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(17, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(190, 29)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Importe Borrado"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescuento
        '
        Me.txtDescuento.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDescuento.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescuento.Location = New System.Drawing.Point(213, 4)
        Me.txtDescuento.MaxLength = 5
        Me.txtDescuento.Name = "txtDescuento"
        Me.txtDescuento.Size = New System.Drawing.Size(117, 26)
        Me.txtDescuento.TabIndex = 9
        Me.txtDescuento.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(549, 342)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(275, 14)
        Me.Label12.TabIndex = 76
        Me.Label12.Text = "Elementos Pulsados Para Ser Borrados"
        '
        'frGuardar
        '
        Me.frGuardar.Controls.Add(Me.cmdCancelarDescuento)
        Me.frGuardar.Controls.Add(Me.cmdAceptarDescuento)
        Me.frGuardar.Controls.Add(Me.frPrecioNuevo)
        Me.frGuardar.Location = New System.Drawing.Point(549, 361)
        Me.frGuardar.Name = "frGuardar"
        Me.frGuardar.Size = New System.Drawing.Size(464, 94)
        Me.frGuardar.TabIndex = 72
        Me.frGuardar.Visible = False
        '
        'gridSeleccionados
        '
        Me.gridSeleccionados.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.gridSeleccionados.AllowUserToAddRows = False
        Me.gridSeleccionados.AllowUserToDeleteRows = False
        Me.gridSeleccionados.AllowUserToOrderColumns = True
        Me.gridSeleccionados.AllowUserToResizeColumns = False
        Me.gridSeleccionados.AllowUserToResizeRows = False
        Me.gridSeleccionados.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridSeleccionados.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridSeleccionados.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSeleccionados.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NombreSel, Me.PrecioSel, Me.codSeleccionados, Me.familia, Me.NomTipoVenta, Me.descuento, Me.TipoVentaSel})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridSeleccionados.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridSeleccionados.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridSeleccionados.Location = New System.Drawing.Point(548, 31)
        Me.gridSeleccionados.Name = "gridSeleccionados"
        Me.gridSeleccionados.ReadOnly = True
        Me.gridSeleccionados.RowHeadersVisible = False
        Me.gridSeleccionados.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridSeleccionados.Size = New System.Drawing.Size(465, 308)
        Me.gridSeleccionados.TabIndex = 74
        '
        'NombreSel
        '
        Me.NombreSel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NombreSel.DataPropertyName = "NombreSel"
        Me.NombreSel.HeaderText = "Nombre"
        Me.NombreSel.Name = "Nombre"
        Me.NombreSel.ReadOnly = True
        '
        'PrecioSel
        '
        Me.PrecioSel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.PrecioSel.DataPropertyName = "PrecioSel"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.PrecioSel.DefaultCellStyle = DataGridViewCellStyle3
        Me.PrecioSel.FillWeight = 20.0!
        Me.PrecioSel.HeaderText = "Precio"
        Me.PrecioSel.Name = "Precio"
        Me.PrecioSel.ReadOnly = True
        '
        'codSeleccionados
        '
        Me.codSeleccionados.DataPropertyName = "codigo"
        Me.codSeleccionados.HeaderText = "col"
        Me.codSeleccionados.Name = "codigo"
        Me.codSeleccionados.ReadOnly = True
        Me.codSeleccionados.Visible = False
        '
        'familia
        '
        Me.familia.DataPropertyName = "familia"
        Me.familia.HeaderText = "col"
        Me.familia.Name = "familia"
        Me.familia.ReadOnly = True
        Me.familia.Visible = False
        '
        'NomTipoVenta
        '
        Me.NomTipoVenta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.NomTipoVenta.DataPropertyName = "NomTipoVenta"
        Me.NomTipoVenta.FillWeight = 30.0!
        Me.NomTipoVenta.HeaderText = "Tipo Venta"
        Me.NomTipoVenta.Name = "Nomsalon"
        Me.NomTipoVenta.ReadOnly = True
        '
        'descuento
        '
        Me.descuento.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.descuento.DataPropertyName = "descuento"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.descuento.DefaultCellStyle = DataGridViewCellStyle4
        Me.descuento.FillWeight = 30.0!
        Me.descuento.HeaderText = "Borrado"
        Me.descuento.Name = "descuento"
        Me.descuento.ReadOnly = True
        '
        'TipoVentaSel
        '
        Me.TipoVentaSel.DataPropertyName = "TipoVenta"
        Me.TipoVentaSel.HeaderText = "TipoVentaSel"
        Me.TipoVentaSel.Name = "salon"
        Me.TipoVentaSel.ReadOnly = True
        Me.TipoVentaSel.Visible = False
        '
        'bt_1
        '
        Me.bt_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_1.Image = CType(resources.GetObject("bt_1.Image"), System.Drawing.Image)
        Me.bt_1.Location = New System.Drawing.Point(764, 132)
        Me.bt_1.Name = "bt_1"
        Me.bt_1.Size = New System.Drawing.Size(60, 60)
        Me.bt_1.TabIndex = 268
        Me.bt_1.Tag = "PAVO"
        Me.bt_1.UseVisualStyleBackColor = True
        '
        'codInterno
        '
        Me.codInterno.DataPropertyName = "Codigo"
        Me.codInterno.HeaderText = "col"
        Me.codInterno.Name = "codigo"
        Me.codInterno.ReadOnly = True
        Me.codInterno.Visible = False
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(140, 14)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(60, 60)
        Me.Button32.TabIndex = 297
        Me.Button32.Tag = "S"
        Me.Button32.Text = "S"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'frBusquedas
        '
        Me.frBusquedas.Controls.Add(Me.Label8)
        Me.frBusquedas.Controls.Add(Me.ct_buscar_n)
        Me.frBusquedas.Controls.Add(Me.ct_buscar_c)
        Me.frBusquedas.Controls.Add(Me.Label7)
        Me.frBusquedas.Controls.Add(Me.Label6)
        Me.frBusquedas.Controls.Add(Me.Label5)
        Me.frBusquedas.Controls.Add(Me.Label4)
        Me.frBusquedas.Location = New System.Drawing.Point(11, 399)
        Me.frBusquedas.Name = "frBusquedas"
        Me.frBusquedas.Size = New System.Drawing.Size(516, 56)
        Me.frBusquedas.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!)
        Me.Label8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(327, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 12)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "TECLEAR AQUI PARA BUSCAR"
        '
        'ct_buscar_n
        '
        Me.ct_buscar_n.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ct_buscar_n.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ct_buscar_n.Location = New System.Drawing.Point(56, 21)
        Me.ct_buscar_n.MaxLength = 50
        Me.ct_buscar_n.Name = "ct_buscar_n"
        Me.ct_buscar_n.Size = New System.Drawing.Size(211, 20)
        Me.ct_buscar_n.TabIndex = 1
        '
        'ct_buscar_c
        '
        Me.ct_buscar_c.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ct_buscar_c.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ct_buscar_c.Location = New System.Drawing.Point(329, 21)
        Me.ct_buscar_c.MaxLength = 50
        Me.ct_buscar_c.Name = "ct_buscar_c"
        Me.ct_buscar_c.Size = New System.Drawing.Size(184, 20)
        Me.ct_buscar_c.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(273, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 14)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Cliente:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(2, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 14)
        Me.Label6.TabIndex = 36
        Me.Label6.Text = "Cliente:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(276, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 14)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Código de Barras"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 14)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Búsqueda de Precios"
        '
        'ImagenTitulo
        '
        Me.ImagenTitulo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ImagenTitulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ImagenTitulo.Image = CType(resources.GetObject("ImagenTitulo.Image"), System.Drawing.Image)
        Me.ImagenTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ImagenTitulo.Location = New System.Drawing.Point(7, 3)
        Me.ImagenTitulo.Name = "ImagenTitulo"
        Me.ImagenTitulo.Size = New System.Drawing.Size(87, 61)
        Me.ImagenTitulo.TabIndex = 13
        Me.ImagenTitulo.UseVisualStyleBackColor = False
        '
        'bt_0
        '
        Me.bt_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_0.Image = CType(resources.GetObject("bt_0.Image"), System.Drawing.Image)
        Me.bt_0.Location = New System.Drawing.Point(940, 14)
        Me.bt_0.Name = "bt_0"
        Me.bt_0.Size = New System.Drawing.Size(60, 119)
        Me.bt_0.TabIndex = 272
        Me.bt_0.Tag = "TECLA_INTRO"
        Me.bt_0.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(81, 14)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(60, 60)
        Me.Button33.TabIndex = 296
        Me.Button33.Tag = "T"
        Me.Button33.Text = "T"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'bt_ce
        '
        Me.bt_ce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_ce.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ce.Location = New System.Drawing.Point(940, 132)
        Me.bt_ce.Name = "bt_ce"
        Me.bt_ce.Size = New System.Drawing.Size(60, 60)
        Me.bt_ce.TabIndex = 273
        Me.bt_ce.Tag = "CE"
        Me.bt_ce.Text = "CE"
        Me.bt_ce.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(435, 14)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(60, 60)
        Me.Button11.TabIndex = 274
        Me.Button11.Tag = "H"
        Me.Button11.Text = "H"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(439, 132)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(132, 60)
        Me.Button13.TabIndex = 294
        Me.Button13.Tag = "N"
        Me.Button13.Text = "N"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(494, 14)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(60, 60)
        Me.Button10.TabIndex = 275
        Me.Button10.Tag = "J"
        Me.Button10.Text = "J"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(199, 14)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(60, 60)
        Me.Button14.TabIndex = 293
        Me.Button14.Tag = "R"
        Me.Button14.Text = "R"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(612, 14)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(141, 60)
        Me.Button9.TabIndex = 276
        Me.Button9.Tag = "B"
        Me.Button9.Text = "B"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(380, 132)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(60, 60)
        Me.Button15.TabIndex = 292
        Me.Button15.Tag = "O"
        Me.Button15.Text = "O"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Bandera
        '
        Me.Bandera.Image = CType(resources.GetObject("Bandera.Image"), System.Drawing.Image)
        Me.Bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Bandera.Location = New System.Drawing.Point(986, 3)
        Me.Bandera.Name = "Bandera"
        Me.Bandera.Size = New System.Drawing.Size(23, 18)
        Me.Bandera.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bandera.TabIndex = 10
        Me.Bandera.TabStop = False
        '
        'LblInfo_Zoom2
        '
        Me.LblInfo_Zoom2.AutoSize = True
        Me.LblInfo_Zoom2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom2.Location = New System.Drawing.Point(785, 22)
        Me.LblInfo_Zoom2.Name = "LblInfo_Zoom2"
        Me.LblInfo_Zoom2.Size = New System.Drawing.Size(228, 13)
        Me.LblInfo_Zoom2.TabIndex = 15
        Me.LblInfo_Zoom2.Text = "Esta Pantalla se Da de Alta con..."
        Me.LblInfo_Zoom2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom2.Visible = False
        '
        'lblInfo_bandera
        '
        Me.lblInfo_bandera.AutoSize = True
        Me.lblInfo_bandera.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInfo_bandera.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInfo_bandera.Location = New System.Drawing.Point(748, 22)
        Me.lblInfo_bandera.Name = "lblInfo_bandera"
        Me.lblInfo_bandera.Size = New System.Drawing.Size(269, 13)
        Me.lblInfo_bandera.TabIndex = 18
        Me.lblInfo_bandera.Text = "Esto Serán los botones Predefinidos por Bandera"
        Me.lblInfo_bandera.Visible = False
        '
        'LblInfo_Zoom1
        '
        Me.LblInfo_Zoom1.AutoSize = True
        Me.LblInfo_Zoom1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom1.Location = New System.Drawing.Point(770, 22)
        Me.LblInfo_Zoom1.Name = "LblInfo_Zoom1"
        Me.LblInfo_Zoom1.Size = New System.Drawing.Size(245, 13)
        Me.LblInfo_Zoom1.TabIndex = 14
        Me.LblInfo_Zoom1.Text = "Esta Pantalla si se Da de Alta Sin Familia..."
        Me.LblInfo_Zoom1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom1.Visible = False
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(321, 132)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(60, 60)
        Me.Button16.TabIndex = 291
        Me.Button16.Tag = "P"
        Me.Button16.Text = "P"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(262, 132)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(60, 60)
        Me.Button17.TabIndex = 290
        Me.Button17.Tag = "Ñ"
        Me.Button17.Text = "Ñ"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(570, 132)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 60)
        Me.Button5.TabIndex = 280
        Me.Button5.Tag = "V"
        Me.Button5.Text = "V"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(629, 132)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(60, 60)
        Me.Button2.TabIndex = 281
        Me.Button2.Tag = "X"
        Me.Button2.Text = "X"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(317, 14)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(60, 60)
        Me.Button22.TabIndex = 286
        Me.Button22.Tag = "V"
        Me.Button22.Text = "V"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'cmd_Ayuda
        '
        Me.cmd_Ayuda.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmd_Ayuda.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Ayuda.Image = CType(resources.GetObject("cmd_Ayuda.Image"), System.Drawing.Image)
        Me.cmd_Ayuda.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_Ayuda.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmd_Ayuda.Location = New System.Drawing.Point(548, 370)
        Me.cmd_Ayuda.Name = "cmd_Ayuda"
        Me.cmd_Ayuda.Size = New System.Drawing.Size(79, 81)
        Me.cmd_Ayuda.TabIndex = 75
        Me.cmd_Ayuda.Text = "Ayuda"
        Me.cmd_Ayuda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Ayuda.UseVisualStyleBackColor = False
        Me.cmd_Ayuda.Visible = False
        '
        'LblInfo_Zoom4
        '
        Me.LblInfo_Zoom4.AutoSize = True
        Me.LblInfo_Zoom4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom4.Location = New System.Drawing.Point(793, 22)
        Me.LblInfo_Zoom4.Name = "LblInfo_Zoom4"
        Me.LblInfo_Zoom4.Size = New System.Drawing.Size(224, 13)
        Me.LblInfo_Zoom4.TabIndex = 17
        Me.LblInfo_Zoom4.Text = "No da de Alta Con Familia Marisco..."
        Me.LblInfo_Zoom4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom4.Visible = False
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(376, 14)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(60, 60)
        Me.Button21.TabIndex = 282
        Me.Button21.Tag = "Z"
        Me.Button21.Text = "Z"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitulo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTitulo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTitulo.Location = New System.Drawing.Point(100, 20)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(324, 29)
        Me.lblTitulo.TabIndex = 7
        Me.lblTitulo.Text = "Precios por Tipo de Venta"
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(688, 73)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(65, 119)
        Me.Button34.TabIndex = 283
        Me.Button34.Tag = "Y"
        Me.Button34.Text = "Y"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'lblFamilia
        '
        Me.lblFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFamilia.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblFamilia.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFamilia.Location = New System.Drawing.Point(344, -4)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(170, 28)
        Me.lblFamilia.TabIndex = 80
        Me.lblFamilia.Text = "Nombre de la Familia"
        Me.lblFamilia.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFamilia.Visible = False
        '
        'panelFamilias
        '
        Me.panelFamilias.BackColor = System.Drawing.Color.Silver
        Me.panelFamilias.ColorActivado = True
        Me.panelFamilias.ColorFondoPanel = System.Drawing.Color.Silver
        Me.panelFamilias.ColorLabelAccionPanel = System.Drawing.Color.White
        Me.panelFamilias.ColorVisible = True
        Me.panelFamilias.FlechaDerVisible = True
        Me.panelFamilias.FlechaIzqVisible = True
        Me.panelFamilias.Location = New System.Drawing.Point(2, 19)
        Me.panelFamilias.MovimientoActivado = False
        Me.panelFamilias.MovimientoVisible = True
        Me.panelFamilias.Name = "panelFamilias"
        Me.panelFamilias.NumColumnasPanelInterno = 6
        Me.panelFamilias.NumFilasPanelInterno = 1
        Me.panelFamilias.Size = New System.Drawing.Size(512, 75)
        Me.panelFamilias.TabIndex = 70
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(549, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 14)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Elementos Seleccionados"
        '
        'fr_SeparacionH2
        '
        Me.fr_SeparacionH2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.fr_SeparacionH2.Location = New System.Drawing.Point(0, 0)
        Me.fr_SeparacionH2.Name = "fr_SeparacionH2"
        Me.fr_SeparacionH2.Size = New System.Drawing.Size(1024, 1)
        Me.fr_SeparacionH2.TabIndex = 69
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblFamilia)
        Me.Panel1.Controls.Add(Me.panelFamilias)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(13, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 96)
        Me.Panel1.TabIndex = 67
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 14)
        Me.Label1.TabIndex = 67
        Me.Label1.Text = "Familias de Productos"
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(258, 14)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(60, 60)
        Me.Button35.TabIndex = 285
        Me.Button35.Tag = "W"
        Me.Button35.Text = "W"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'cmdSalirAlta
        '
        Me.cmdSalirAlta.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdSalirAlta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSalirAlta.Image = CType(resources.GetObject("cmdSalirAlta.Image"), System.Drawing.Image)
        Me.cmdSalirAlta.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdSalirAlta.Location = New System.Drawing.Point(626, 370)
        Me.cmdSalirAlta.Name = "cmdSalirAlta"
        Me.cmdSalirAlta.Size = New System.Drawing.Size(387, 81)
        Me.cmdSalirAlta.TabIndex = 73
        Me.cmdSalirAlta.Text = "Salir"
        Me.cmdSalirAlta.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdSalirAlta.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSalirAlta.UseVisualStyleBackColor = False
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(553, 14)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(60, 60)
        Me.Button36.TabIndex = 284
        Me.Button36.Tag = "Z"
        Me.Button36.Text = "Z"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'lbIdiomas
        '
        Me.lbIdiomas.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbIdiomas.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lbIdiomas.FormattingEnabled = True
        Me.lbIdiomas.ItemHeight = 16
        Me.lbIdiomas.Items.AddRange(New Object() {"ESPAÑOL", "INGLES", "FRANCES", "ALEMAN", "RUSO", "CHINO", "ARABE"})
        Me.lbIdiomas.Location = New System.Drawing.Point(0, 24)
        Me.lbIdiomas.Name = "lbIdiomas"
        Me.lbIdiomas.Size = New System.Drawing.Size(91, 96)
        Me.lbIdiomas.TabIndex = 10
        '
        'fr_Zoom4
        '
        Me.fr_Zoom4.BackColor = System.Drawing.Color.LightGray
        Me.fr_Zoom4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom4.Location = New System.Drawing.Point(52, 0)
        Me.fr_Zoom4.Name = "fr_Zoom4"
        Me.fr_Zoom4.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom4.TabIndex = 9
        Me.fr_Zoom4.UseVisualStyleBackColor = False
        Me.fr_Zoom4.Visible = False
        '
        'fr_Zoom3
        '
        Me.fr_Zoom3.BackColor = System.Drawing.Color.Silver
        Me.fr_Zoom3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom3.Location = New System.Drawing.Point(35, 0)
        Me.fr_Zoom3.Name = "fr_Zoom3"
        Me.fr_Zoom3.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom3.TabIndex = 8
        Me.fr_Zoom3.UseVisualStyleBackColor = False
        Me.fr_Zoom3.Visible = False
        '
        'fr_Zoom2
        '
        Me.fr_Zoom2.BackColor = System.Drawing.Color.DarkGray
        Me.fr_Zoom2.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.fr_Zoom2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom2.Location = New System.Drawing.Point(17, 0)
        Me.fr_Zoom2.Name = "fr_Zoom2"
        Me.fr_Zoom2.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom2.TabIndex = 7
        Me.fr_Zoom2.UseVisualStyleBackColor = False
        Me.fr_Zoom2.Visible = False
        '
        'fr_Zoom1
        '
        Me.fr_Zoom1.BackColor = System.Drawing.Color.Gray
        Me.fr_Zoom1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.fr_Zoom1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.fr_Zoom1.Location = New System.Drawing.Point(0, 0)
        Me.fr_Zoom1.Name = "fr_Zoom1"
        Me.fr_Zoom1.Size = New System.Drawing.Size(16, 16)
        Me.fr_Zoom1.TabIndex = 6
        Me.fr_Zoom1.UseVisualStyleBackColor = False
        Me.fr_Zoom1.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fr_cabecera)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1016, 741)
        Me.Panel2.TabIndex = 4
        '
        'fr_cabecera
        '
        Me.fr_cabecera.BackColor = System.Drawing.SystemColors.ControlText
        Me.fr_cabecera.Controls.Add(Me.lblSalon)
        Me.fr_cabecera.Controls.Add(Me.frAlta)
        Me.fr_cabecera.Controls.Add(Me.Frame4)
        Me.fr_cabecera.Controls.Add(Me.ImagenTitulo)
        Me.fr_cabecera.Controls.Add(Me.Bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom2)
        Me.fr_cabecera.Controls.Add(Me.lblInfo_bandera)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom1)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom4)
        Me.fr_cabecera.Controls.Add(Me.LblInfo_Zoom3)
        Me.fr_cabecera.Controls.Add(Me.lblTitulo)
        Me.fr_cabecera.Location = New System.Drawing.Point(-7, 0)
        Me.fr_cabecera.Name = "fr_cabecera"
        Me.fr_cabecera.Size = New System.Drawing.Size(1024, 768)
        Me.fr_cabecera.TabIndex = 1
        '
        'lblSalon
        '
        Me.lblSalon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalon.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblSalon.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSalon.Location = New System.Drawing.Point(549, 37)
        Me.lblSalon.Name = "lblSalon"
        Me.lblSalon.Size = New System.Drawing.Size(462, 25)
        Me.lblSalon.TabIndex = 79
        Me.lblSalon.Text = "Nombre de la Familia"
        Me.lblSalon.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frAlta
        '
        Me.frAlta.BackColor = System.Drawing.Color.Silver
        Me.frAlta.Controls.Add(Me.cmdPedido)
        Me.frAlta.Controls.Add(Me.cmdRecogida)
        Me.frAlta.Controls.Add(Me.cmdLLevar)
        Me.frAlta.Controls.Add(Me.cmdLocal)
        Me.frAlta.Controls.Add(Me.PanelTeclado)
        Me.frAlta.Controls.Add(Me.Label9)
        Me.frAlta.Controls.Add(Me.gridProductos)
        Me.frAlta.Controls.Add(Me.gridSeleccionados)
        Me.frAlta.Controls.Add(Me.Label12)
        Me.frAlta.Controls.Add(Me.frGuardar)
        Me.frAlta.Controls.Add(Me.cmdSalirAlta)
        Me.frAlta.Controls.Add(Me.Label2)
        Me.frAlta.Controls.Add(Me.fr_SeparacionH2)
        Me.frAlta.Controls.Add(Me.Panel1)
        Me.frAlta.Controls.Add(Me.frBusquedas)
        Me.frAlta.Controls.Add(Me.cmd_Ayuda)
        Me.frAlta.Location = New System.Drawing.Point(0, 68)
        Me.frAlta.Name = "frAlta"
        Me.frAlta.Size = New System.Drawing.Size(1024, 670)
        Me.frAlta.TabIndex = 68
        '
        'cmdPedido
        '
        Me.cmdPedido.BackColor = System.Drawing.Color.White
        Me.cmdPedido.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdPedido.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdPedido.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdPedido.Location = New System.Drawing.Point(390, 31)
        Me.cmdPedido.Name = "cmdPedido"
        Me.cmdPedido.Size = New System.Drawing.Size(125, 61)
        Me.cmdPedido.TabIndex = 717
        Me.cmdPedido.Tag = "GRANJA"
        Me.cmdPedido.Text = "PEDIDOS"
        Me.cmdPedido.UseVisualStyleBackColor = False
        '
        'cmdRecogida
        '
        Me.cmdRecogida.BackColor = System.Drawing.Color.White
        Me.cmdRecogida.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRecogida.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdRecogida.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdRecogida.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdRecogida.Location = New System.Drawing.Point(265, 31)
        Me.cmdRecogida.Name = "cmdRecogida"
        Me.cmdRecogida.Size = New System.Drawing.Size(125, 61)
        Me.cmdRecogida.TabIndex = 716
        Me.cmdRecogida.Tag = "GALLO"
        Me.cmdRecogida.Text = "RECOGIDA"
        Me.cmdRecogida.UseVisualStyleBackColor = False
        '
        'cmdLLevar
        '
        Me.cmdLLevar.BackColor = System.Drawing.Color.White
        Me.cmdLLevar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLLevar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdLLevar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdLLevar.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLLevar.Location = New System.Drawing.Point(140, 31)
        Me.cmdLLevar.Name = "cmdLLevar"
        Me.cmdLLevar.Size = New System.Drawing.Size(125, 61)
        Me.cmdLLevar.TabIndex = 715
        Me.cmdLLevar.Tag = "PAVO"
        Me.cmdLLevar.Text = "PARA LLEVAR"
        Me.cmdLLevar.UseVisualStyleBackColor = False
        '
        'cmdLocal
        '
        Me.cmdLocal.BackColor = System.Drawing.Color.White
        Me.cmdLocal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLocal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.cmdLocal.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdLocal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmdLocal.Location = New System.Drawing.Point(15, 31)
        Me.cmdLocal.Name = "cmdLocal"
        Me.cmdLocal.Size = New System.Drawing.Size(125, 61)
        Me.cmdLocal.TabIndex = 714
        Me.cmdLocal.Tag = "TECLA_INTRO"
        Me.cmdLocal.Text = "LOCAL"
        Me.cmdLocal.UseVisualStyleBackColor = False
        '
        'PanelTeclado
        '
        Me.PanelTeclado.Controls.Add(Me.bt_8)
        Me.PanelTeclado.Controls.Add(Me.Button24)
        Me.PanelTeclado.Controls.Add(Me.bt_9)
        Me.PanelTeclado.Controls.Add(Me.Button25)
        Me.PanelTeclado.Controls.Add(Me.bt_6)
        Me.PanelTeclado.Controls.Add(Me.Button26)
        Me.PanelTeclado.Controls.Add(Me.bt_5)
        Me.PanelTeclado.Controls.Add(Me.Button27)
        Me.PanelTeclado.Controls.Add(Me.bt_4)
        Me.PanelTeclado.Controls.Add(Me.Button28)
        Me.PanelTeclado.Controls.Add(Me.bt_1)
        Me.PanelTeclado.Controls.Add(Me.bt_2)
        Me.PanelTeclado.Controls.Add(Me.bt_3)
        Me.PanelTeclado.Controls.Add(Me.bt_7)
        Me.PanelTeclado.Controls.Add(Me.Button32)
        Me.PanelTeclado.Controls.Add(Me.bt_0)
        Me.PanelTeclado.Controls.Add(Me.Button33)
        Me.PanelTeclado.Controls.Add(Me.bt_ce)
        Me.PanelTeclado.Controls.Add(Me.Button11)
        Me.PanelTeclado.Controls.Add(Me.Button13)
        Me.PanelTeclado.Controls.Add(Me.Button10)
        Me.PanelTeclado.Controls.Add(Me.Button14)
        Me.PanelTeclado.Controls.Add(Me.Button9)
        Me.PanelTeclado.Controls.Add(Me.Button15)
        Me.PanelTeclado.Controls.Add(Me.Button16)
        Me.PanelTeclado.Controls.Add(Me.Button17)
        Me.PanelTeclado.Controls.Add(Me.Button5)
        Me.PanelTeclado.Controls.Add(Me.Button2)
        Me.PanelTeclado.Controls.Add(Me.Button21)
        Me.PanelTeclado.Controls.Add(Me.Button22)
        Me.PanelTeclado.Controls.Add(Me.Button34)
        Me.PanelTeclado.Controls.Add(Me.Button35)
        Me.PanelTeclado.Controls.Add(Me.Button36)
        Me.PanelTeclado.Controls.Add(Me.Button23)
        Me.PanelTeclado.Controls.Add(Me.Button29)
        Me.PanelTeclado.Controls.Add(Me.Button30)
        Me.PanelTeclado.Controls.Add(Me.Button31)
        Me.PanelTeclado.Controls.Add(Me.Button12)
        Me.PanelTeclado.Controls.Add(Me.Button8)
        Me.PanelTeclado.Controls.Add(Me.Button7)
        Me.PanelTeclado.Controls.Add(Me.Button6)
        Me.PanelTeclado.Controls.Add(Me.Button18)
        Me.PanelTeclado.Controls.Add(Me.Button19)
        Me.PanelTeclado.Controls.Add(Me.Button20)
        Me.PanelTeclado.Location = New System.Drawing.Point(6, 461)
        Me.PanelTeclado.Name = "PanelTeclado"
        Me.PanelTeclado.Size = New System.Drawing.Size(1003, 199)
        Me.PanelTeclado.TabIndex = 361
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(216, 73)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(60, 60)
        Me.Button23.TabIndex = 306
        Me.Button23.Tag = "!"
        Me.Button23.Text = "!"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(39, 73)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(60, 60)
        Me.Button29.TabIndex = 300
        Me.Button29.Tag = "Q"
        Me.Button29.Text = "Q"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(98, 73)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(60, 60)
        Me.Button30.TabIndex = 299
        Me.Button30.Tag = "X"
        Me.Button30.Text = "X"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(157, 73)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(60, 60)
        Me.Button31.TabIndex = 298
        Me.Button31.Tag = "Z"
        Me.Button31.Text = "Z"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(452, 73)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(60, 60)
        Me.Button12.TabIndex = 295
        Me.Button12.Tag = "K"
        Me.Button12.Text = "K"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(570, 73)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(60, 60)
        Me.Button8.TabIndex = 277
        Me.Button8.Tag = "C"
        Me.Button8.Text = "C"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(511, 73)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(60, 60)
        Me.Button7.TabIndex = 278
        Me.Button7.Tag = "D"
        Me.Button7.Text = "D"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(629, 73)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(60, 60)
        Me.Button6.TabIndex = 279
        Me.Button6.Tag = "E"
        Me.Button6.Text = "E"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(275, 73)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(60, 60)
        Me.Button18.TabIndex = 289
        Me.Button18.Tag = "A"
        Me.Button18.Text = "A"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(334, 73)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(60, 60)
        Me.Button19.TabIndex = 288
        Me.Button19.Tag = "S"
        Me.Button19.Text = "S"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(393, 73)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(60, 60)
        Me.Button20.TabIndex = 287
        Me.Button20.Tag = "F"
        Me.Button20.Text = "F"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(13, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(161, 14)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "Selección de Productos"
        '
        'gridProductos
        '
        Me.gridProductos.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.gridProductos.AllowUserToAddRows = False
        Me.gridProductos.AllowUserToDeleteRows = False
        Me.gridProductos.AllowUserToOrderColumns = True
        Me.gridProductos.AllowUserToResizeColumns = False
        Me.gridProductos.AllowUserToResizeRows = False
        Me.gridProductos.BackgroundColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridProductos.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.gridProductos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridProductos.AutoGenerateColumns = False
        Me.gridProductos.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nombre, Me.Precio, Me.codInterno, Me.seccion})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridProductos.DefaultCellStyle = DataGridViewCellStyle6
        Me.gridProductos.GridColor = System.Drawing.Color.WhiteSmoke
        Me.gridProductos.Location = New System.Drawing.Point(11, 202)
        Me.gridProductos.Name = "gridProductos"
        Me.gridProductos.ReadOnly = True
        Me.gridProductos.RowHeadersVisible = False
        Me.gridProductos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridProductos.Size = New System.Drawing.Size(516, 191)
        Me.gridProductos.TabIndex = 77
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Nombre.DataPropertyName = "Descripcion"
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        '
        'Precio
        '
        Me.Precio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Precio.DataPropertyName = "Precio1"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        Me.Precio.DefaultCellStyle = DataGridViewCellStyle7
        Me.Precio.FillWeight = 20.0!
        Me.Precio.HeaderText = "Precio"
        Me.Precio.Name = "Precio"
        Me.Precio.ReadOnly = True
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Frame4.Controls.Add(Me.lbIdiomas)
        Me.Frame4.Controls.Add(Me.fr_Zoom4)
        Me.Frame4.Controls.Add(Me.fr_Zoom3)
        Me.Frame4.Controls.Add(Me.fr_Zoom2)
        Me.Frame4.Controls.Add(Me.fr_Zoom1)
        Me.Frame4.Location = New System.Drawing.Point(909, 3)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(69, 17)
        Me.Frame4.TabIndex = 19
        Me.Frame4.Visible = False
        '
        'LblInfo_Zoom3
        '
        Me.LblInfo_Zoom3.AutoSize = True
        Me.LblInfo_Zoom3.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.LblInfo_Zoom3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblInfo_Zoom3.Location = New System.Drawing.Point(802, 22)
        Me.LblInfo_Zoom3.Name = "LblInfo_Zoom3"
        Me.LblInfo_Zoom3.Size = New System.Drawing.Size(211, 13)
        Me.LblInfo_Zoom3.TabIndex = 16
        Me.LblInfo_Zoom3.Text = "No Da de Alta Con Carta Especifica..."
        Me.LblInfo_Zoom3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblInfo_Zoom3.Visible = False
        '
        'frmPreciosTipoVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel2)
        Me.Name = "frmPreciosTipoVenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Precios Tipos de Ventas"
        Me.frPrecioNuevo.ResumeLayout(False)
        Me.frPrecioNuevo.PerformLayout()
        Me.frGuardar.ResumeLayout(False)
        CType(Me.gridSeleccionados, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frBusquedas.ResumeLayout(False)
        Me.frBusquedas.PerformLayout()
        CType(Me.Bandera, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.fr_cabecera.ResumeLayout(False)
        Me.fr_cabecera.PerformLayout()
        Me.frAlta.ResumeLayout(False)
        Me.frAlta.PerformLayout()
        Me.PanelTeclado.ResumeLayout(False)
        CType(Me.gridProductos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bt_8 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents bt_9 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents bt_6 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents bt_5 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents bt_4 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents bt_2 As System.Windows.Forms.Button
    Friend WithEvents bt_3 As System.Windows.Forms.Button
    Friend WithEvents bt_7 As System.Windows.Forms.Button
    Friend WithEvents seccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdContinuar As System.Windows.Forms.Button
    Friend WithEvents cmdCancelarDescuento As System.Windows.Forms.Button
    Friend WithEvents cmdAceptarDescuento As System.Windows.Forms.Button
    Friend WithEvents frPrecioNuevo As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDescuento As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents frGuardar As System.Windows.Forms.Panel
    Friend WithEvents gridSeleccionados As System.Windows.Forms.DataGridView
    Friend WithEvents bt_1 As System.Windows.Forms.Button
    Friend WithEvents codInterno As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents frBusquedas As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ct_buscar_n As System.Windows.Forms.TextBox
    Friend WithEvents ct_buscar_c As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ImagenTitulo As System.Windows.Forms.Button
    Friend WithEvents bt_0 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents bt_ce As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Bandera As PictureBox
    Friend WithEvents LblInfo_Zoom2 As Label
    Friend WithEvents lblInfo_bandera As Label
    Friend WithEvents LblInfo_Zoom1 As Label
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents cmd_Ayuda As Button
    Friend WithEvents LblInfo_Zoom4 As Label
    Friend WithEvents Button21 As Button
    Friend WithEvents lblTitulo As Label
    Friend WithEvents Button34 As Button
    Friend WithEvents lblFamilia As Label
    Friend WithEvents panelFamilias As PanelTactil2017.PanelTactil
    Friend WithEvents Label2 As Label
    Friend WithEvents fr_SeparacionH2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Button35 As Button
    Friend WithEvents cmdSalirAlta As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents lbIdiomas As ListBox
    Friend WithEvents fr_Zoom4 As Button
    Friend WithEvents fr_Zoom3 As Button
    Friend WithEvents fr_Zoom2 As Button
    Friend WithEvents fr_Zoom1 As Button
    Friend WithEvents Panel2 As Panel
    Friend WithEvents fr_cabecera As Panel
    Friend WithEvents lblSalon As Label
    Friend WithEvents frAlta As Panel
    Friend WithEvents PanelTeclado As Panel
    Friend WithEvents Button23 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents gridProductos As DataGridView
    Friend WithEvents Nombre As DataGridViewTextBoxColumn
End Class
