<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivarPrecios
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivarPrecios))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.btnActivo = New System.Windows.Forms.Button()
        Me.btnDesactivo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblFueraRango = New System.Windows.Forms.Label()
        Me.grid_lista_precios = New System.Windows.Forms.DataGridView()
        Me.nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.activa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FechaAlta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.numProd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CodigoPrecio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.desde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.hasta = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        CType(Me.grid_lista_precios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SeparacionInferior.SuspendLayout()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.White
        Me.PanelFondo.Controls.Add(Me.btnActivo)
        Me.PanelFondo.Controls.Add(Me.btnDesactivo)
        Me.PanelFondo.Controls.Add(Me.Label2)
        Me.PanelFondo.Controls.Add(Me.Label1)
        Me.PanelFondo.Controls.Add(Me.lblFueraRango)
        Me.PanelFondo.Controls.Add(Me.grid_lista_precios)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 4
        '
        'btnActivo
        '
        Me.btnActivo.BackColor = System.Drawing.Color.LightGreen
        Me.btnActivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnActivo.Location = New System.Drawing.Point(737, 499)
        Me.btnActivo.Name = "btnActivo"
        Me.btnActivo.Size = New System.Drawing.Size(43, 23)
        Me.btnActivo.TabIndex = 247
        Me.btnActivo.Tag = ""
        Me.btnActivo.UseVisualStyleBackColor = False
        '
        'btnDesactivo
        '
        Me.btnDesactivo.BackColor = System.Drawing.Color.LightSalmon
        Me.btnDesactivo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDesactivo.Location = New System.Drawing.Point(374, 498)
        Me.btnDesactivo.Name = "btnDesactivo"
        Me.btnDesactivo.Size = New System.Drawing.Size(43, 23)
        Me.btnDesactivo.TabIndex = 246
        Me.btnDesactivo.Tag = ""
        Me.btnDesactivo.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(549, 504)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(182, 18)
        Me.Label2.TabIndex = 245
        Me.Label2.Text = "Precios Activos"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(197, 504)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 18)
        Me.Label1.TabIndex = 244
        Me.Label1.Text = "Precios Desactivos"
        '
        'lblFueraRango
        '
        Me.lblFueraRango.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFueraRango.Location = New System.Drawing.Point(273, 442)
        Me.lblFueraRango.Name = "lblFueraRango"
        Me.lblFueraRango.Size = New System.Drawing.Size(446, 44)
        Me.lblFueraRango.TabIndex = 243
        Me.lblFueraRango.Text = "No se puede activar la tarifa fuera de rango"
        Me.lblFueraRango.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grid_lista_precios
        '
        Me.grid_lista_precios.AllowUserToAddRows = False
        Me.grid_lista_precios.AllowUserToDeleteRows = False
        Me.grid_lista_precios.AllowUserToResizeColumns = False
        Me.grid_lista_precios.AllowUserToResizeRows = False
        Me.grid_lista_precios.BackgroundColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_lista_precios.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grid_lista_precios.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_lista_precios.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.nombre, Me.activa, Me.FechaAlta, Me.numProd, Me.CodigoPrecio, Me.desde, Me.hasta})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_lista_precios.DefaultCellStyle = DataGridViewCellStyle4
        Me.grid_lista_precios.Location = New System.Drawing.Point(20, 76)
        Me.grid_lista_precios.Name = "grid_lista_precios"
        Me.grid_lista_precios.ReadOnly = True
        Me.grid_lista_precios.RowHeadersVisible = False
        Me.grid_lista_precios.RowTemplate.Height = 30
        Me.grid_lista_precios.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grid_lista_precios.Size = New System.Drawing.Size(963, 333)
        Me.grid_lista_precios.TabIndex = 242
        '
        'nombre
        '
        Me.nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.nombre.DataPropertyName = "Nombre"
        Me.nombre.FillWeight = 120.0!
        Me.nombre.HeaderText = "Nombre"
        Me.nombre.Name = "nombre"
        Me.nombre.ReadOnly = True
        '
        'activa
        '
        Me.activa.HeaderText = "activa"
        Me.activa.Name = "activa"
        Me.activa.ReadOnly = True
        Me.activa.Visible = False
        '
        'FechaAlta
        '
        Me.FechaAlta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.FechaAlta.DataPropertyName = "fecha_alta"
        Me.FechaAlta.FillWeight = 60.0!
        Me.FechaAlta.HeaderText = "Fecha de alta"
        Me.FechaAlta.Name = "FechaAlta"
        Me.FechaAlta.ReadOnly = True
        '
        'numProd
        '
        Me.numProd.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.numProd.DataPropertyName = "numProd"
        Me.numProd.FillWeight = 60.0!
        Me.numProd.HeaderText = "Numero de Productos"
        Me.numProd.Name = "numProd"
        Me.numProd.ReadOnly = True
        '
        'CodigoPrecio
        '
        Me.CodigoPrecio.DataPropertyName = "codigo"
        Me.CodigoPrecio.HeaderText = "Codigo Precio"
        Me.CodigoPrecio.Name = "CodigoPrecio"
        Me.CodigoPrecio.ReadOnly = True
        Me.CodigoPrecio.Visible = False
        '
        'desde
        '
        Me.desde.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.desde.DataPropertyName = "fecha_desde"
        Me.desde.FillWeight = 60.0!
        Me.desde.HeaderText = "Activo desde"
        Me.desde.Name = "desde"
        Me.desde.ReadOnly = True
        '
        'hasta
        '
        Me.hasta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.hasta.DataPropertyName = "fecha_hasta"
        Me.hasta.FillWeight = 60.0!
        Me.hasta.HeaderText = "Activo hasta"
        Me.hasta.Name = "hasta"
        Me.hasta.ReadOnly = True
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparacionInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 645)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1024, 149)
        Me.SeparacionInferior.TabIndex = 1
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(20, 12)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(963, 60)
        Me.bt_salir.TabIndex = 235
        Me.bt_salir.Text = "Salir"
        Me.bt_salir.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_salir.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salir.UseVisualStyleBackColor = True
        '
        'SeparacionSuperior
        '
        Me.SeparacionSuperior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparacionSuperior.Controls.Add(Me.LineaHorizontal1)
        Me.SeparacionSuperior.Controls.Add(Me.PictureBox2)
        Me.SeparacionSuperior.Controls.Add(Me.Label3)
        Me.SeparacionSuperior.Location = New System.Drawing.Point(0, 0)
        Me.SeparacionSuperior.Name = "SeparacionSuperior"
        Me.SeparacionSuperior.Size = New System.Drawing.Size(1024, 70)
        Me.SeparacionSuperior.TabIndex = 0
        '
        'LineaHorizontal1
        '
        Me.LineaHorizontal1.BackColor = System.Drawing.Color.Transparent
        Me.LineaHorizontal1.ColorLinea = System.Drawing.Color.WhiteSmoke
        Me.LineaHorizontal1.Location = New System.Drawing.Point(0, 69)
        Me.LineaHorizontal1.Name = "LineaHorizontal1"
        Me.LineaHorizontal1.Size = New System.Drawing.Size(1024, 1)
        Me.LineaHorizontal1.TabIndex = 57
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(29, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(85, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(718, 59)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Activar tarifas"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'frmActivarPrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmActivarPrecios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Activar tarifas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        CType(Me.grid_lista_precios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SeparacionInferior.ResumeLayout(False)
        Me.SeparacionSuperior.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents grid_lista_precios As System.Windows.Forms.DataGridView
    Friend WithEvents btnActivo As Button
    Friend WithEvents btnDesactivo As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents lblFueraRango As Label
    Friend WithEvents nombre As DataGridViewTextBoxColumn
    Friend WithEvents activa As DataGridViewTextBoxColumn
    Friend WithEvents FechaAlta As DataGridViewTextBoxColumn
    Friend WithEvents numProd As DataGridViewTextBoxColumn
    Friend WithEvents CodigoPrecio As DataGridViewTextBoxColumn
    Friend WithEvents desde As DataGridViewTextBoxColumn
    Friend WithEvents hasta As DataGridViewTextBoxColumn
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
End Class
