<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelAccion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelAccion))
        Me.PanelFondo = New System.Windows.Forms.Panel()
        Me.lblTipoVenta = New System.Windows.Forms.Button()
        Me.cmdTipoventa = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPrecioSalon = New System.Windows.Forms.Button()
        Me.cmdPreciosSalon = New System.Windows.Forms.Button()
        Me.lblTitulo = New System.Windows.Forms.Label()
        Me.lblSelLista = New System.Windows.Forms.Button()
        Me.lblNuevaLista = New System.Windows.Forms.Button()
        Me.cmdSelLista = New System.Windows.Forms.Button()
        Me.cmdNuevaLista = New System.Windows.Forms.Button()
        Me.SeparacionInferior = New System.Windows.Forms.Panel()
        Me.bt_salir = New System.Windows.Forms.Button()
        Me.SeparacionSuperior = New System.Windows.Forms.Panel()
        Me.LineaHorizontal1 = New LineaHorizontal.LineaHorizontal()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.tmrIdiomas = New System.Windows.Forms.Timer(Me.components)
        Me.PanelFondo.SuspendLayout()
        Me.SeparacionInferior.SuspendLayout()
        Me.SeparacionSuperior.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelFondo
        '
        Me.PanelFondo.BackColor = System.Drawing.Color.White
        Me.PanelFondo.Controls.Add(Me.lblTipoVenta)
        Me.PanelFondo.Controls.Add(Me.cmdTipoventa)
        Me.PanelFondo.Controls.Add(Me.Label1)
        Me.PanelFondo.Controls.Add(Me.lblPrecioSalon)
        Me.PanelFondo.Controls.Add(Me.cmdPreciosSalon)
        Me.PanelFondo.Controls.Add(Me.lblTitulo)
        Me.PanelFondo.Controls.Add(Me.lblSelLista)
        Me.PanelFondo.Controls.Add(Me.lblNuevaLista)
        Me.PanelFondo.Controls.Add(Me.cmdSelLista)
        Me.PanelFondo.Controls.Add(Me.cmdNuevaLista)
        Me.PanelFondo.Controls.Add(Me.SeparacionInferior)
        Me.PanelFondo.Controls.Add(Me.SeparacionSuperior)
        Me.PanelFondo.Location = New System.Drawing.Point(0, 0)
        Me.PanelFondo.Name = "PanelFondo"
        Me.PanelFondo.Size = New System.Drawing.Size(1024, 768)
        Me.PanelFondo.TabIndex = 3
        '
        'lblTipoVenta
        '
        Me.lblTipoVenta.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTipoVenta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTipoVenta.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoVenta.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTipoVenta.Location = New System.Drawing.Point(342, 325)
        Me.lblTipoVenta.Name = "lblTipoVenta"
        Me.lblTipoVenta.Size = New System.Drawing.Size(391, 60)
        Me.lblTipoVenta.TabIndex = 260
        Me.lblTipoVenta.Text = "Tipos de venta"
        Me.lblTipoVenta.UseVisualStyleBackColor = True
        '
        'cmdTipoventa
        '
        Me.cmdTipoventa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTipoventa.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdTipoventa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTipoventa.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdTipoventa.Image = CType(resources.GetObject("cmdTipoventa.Image"), System.Drawing.Image)
        Me.cmdTipoventa.Location = New System.Drawing.Point(276, 325)
        Me.cmdTipoventa.Name = "cmdTipoventa"
        Me.cmdTipoventa.Size = New System.Drawing.Size(67, 60)
        Me.cmdTipoventa.TabIndex = 259
        Me.cmdTipoventa.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(276, 468)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(457, 134)
        Me.Label1.TabIndex = 258
        Me.Label1.Text = resources.GetString("Label1.Text")
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrecioSalon
        '
        Me.lblPrecioSalon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrecioSalon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPrecioSalon.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrecioSalon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrecioSalon.Location = New System.Drawing.Point(342, 173)
        Me.lblPrecioSalon.Name = "lblPrecioSalon"
        Me.lblPrecioSalon.Size = New System.Drawing.Size(391, 60)
        Me.lblPrecioSalon.TabIndex = 257
        Me.lblPrecioSalon.Text = "Precio por salón"
        Me.lblPrecioSalon.UseVisualStyleBackColor = True
        '
        'cmdPreciosSalon
        '
        Me.cmdPreciosSalon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPreciosSalon.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdPreciosSalon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPreciosSalon.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdPreciosSalon.Image = CType(resources.GetObject("cmdPreciosSalon.Image"), System.Drawing.Image)
        Me.cmdPreciosSalon.Location = New System.Drawing.Point(276, 173)
        Me.cmdPreciosSalon.Name = "cmdPreciosSalon"
        Me.cmdPreciosSalon.Size = New System.Drawing.Size(67, 60)
        Me.cmdPreciosSalon.TabIndex = 256
        Me.cmdPreciosSalon.UseVisualStyleBackColor = True
        '
        'lblTitulo
        '
        Me.lblTitulo.BackColor = System.Drawing.Color.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.Location = New System.Drawing.Point(3, 95)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(1007, 54)
        Me.lblTitulo.TabIndex = 255
        Me.lblTitulo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelLista
        '
        Me.lblSelLista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSelLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSelLista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSelLista.Location = New System.Drawing.Point(342, 401)
        Me.lblSelLista.Name = "lblSelLista"
        Me.lblSelLista.Size = New System.Drawing.Size(391, 60)
        Me.lblSelLista.TabIndex = 254
        Me.lblSelLista.Text = "Seleccionar lista"
        Me.lblSelLista.UseVisualStyleBackColor = True
        Me.lblSelLista.Visible = False
        '
        'lblNuevaLista
        '
        Me.lblNuevaLista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNuevaLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNuevaLista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNuevaLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNuevaLista.Location = New System.Drawing.Point(342, 249)
        Me.lblNuevaLista.Name = "lblNuevaLista"
        Me.lblNuevaLista.Size = New System.Drawing.Size(391, 60)
        Me.lblNuevaLista.TabIndex = 253
        Me.lblNuevaLista.Text = "Nueva lista"
        Me.lblNuevaLista.UseVisualStyleBackColor = True
        '
        'cmdSelLista
        '
        Me.cmdSelLista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSelLista.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdSelLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelLista.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdSelLista.Image = CType(resources.GetObject("cmdSelLista.Image"), System.Drawing.Image)
        Me.cmdSelLista.Location = New System.Drawing.Point(276, 401)
        Me.cmdSelLista.Name = "cmdSelLista"
        Me.cmdSelLista.Size = New System.Drawing.Size(67, 60)
        Me.cmdSelLista.TabIndex = 60
        Me.cmdSelLista.UseVisualStyleBackColor = True
        Me.cmdSelLista.Visible = False
        '
        'cmdNuevaLista
        '
        Me.cmdNuevaLista.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdNuevaLista.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.cmdNuevaLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNuevaLista.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.cmdNuevaLista.Image = CType(resources.GetObject("cmdNuevaLista.Image"), System.Drawing.Image)
        Me.cmdNuevaLista.Location = New System.Drawing.Point(276, 249)
        Me.cmdNuevaLista.Name = "cmdNuevaLista"
        Me.cmdNuevaLista.Size = New System.Drawing.Size(67, 60)
        Me.cmdNuevaLista.TabIndex = 50
        Me.cmdNuevaLista.UseVisualStyleBackColor = True
        '
        'SeparacionInferior
        '
        Me.SeparacionInferior.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SeparacionInferior.Controls.Add(Me.bt_salir)
        Me.SeparacionInferior.Location = New System.Drawing.Point(0, 605)
        Me.SeparacionInferior.Name = "SeparacionInferior"
        Me.SeparacionInferior.Size = New System.Drawing.Size(1024, 124)
        Me.SeparacionInferior.TabIndex = 1
        '
        'bt_salir
        '
        Me.bt_salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salir.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_salir.ForeColor = System.Drawing.Color.Black
        Me.bt_salir.Image = CType(resources.GetObject("bt_salir.Image"), System.Drawing.Image)
        Me.bt_salir.Location = New System.Drawing.Point(276, 18)
        Me.bt_salir.Name = "bt_salir"
        Me.bt_salir.Size = New System.Drawing.Size(457, 72)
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
        Me.PictureBox2.Location = New System.Drawing.Point(29, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox2.TabIndex = 56
        Me.PictureBox2.TabStop = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(85, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(654, 54)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Listas de precios"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tmrIdiomas
        '
        Me.tmrIdiomas.Interval = 5000
        '
        'frmSelAccion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.PanelFondo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelAccion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Listas de precios"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelFondo.ResumeLayout(False)
        Me.SeparacionInferior.ResumeLayout(False)
        Me.SeparacionSuperior.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelFondo As System.Windows.Forms.Panel
    Friend WithEvents cmdSelLista As System.Windows.Forms.Button
    Friend WithEvents cmdNuevaLista As System.Windows.Forms.Button
    Friend WithEvents SeparacionInferior As System.Windows.Forms.Panel
    Friend WithEvents bt_salir As System.Windows.Forms.Button
    Friend WithEvents SeparacionSuperior As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tmrIdiomas As System.Windows.Forms.Timer
    Friend WithEvents lblSelLista As System.Windows.Forms.Button
    Friend WithEvents lblNuevaLista As System.Windows.Forms.Button
    Friend WithEvents LineaHorizontal1 As LineaHorizontal.LineaHorizontal
    Friend WithEvents lblTitulo As Label
    Friend WithEvents lblPrecioSalon As Button
    Friend WithEvents cmdPreciosSalon As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents lblTipoVenta As Button
    Friend WithEvents cmdTipoventa As Button
End Class
