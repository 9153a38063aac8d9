Partial Class frmPreciosTipoVenta
    Inherits System.Windows.Forms.Form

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
End Class
