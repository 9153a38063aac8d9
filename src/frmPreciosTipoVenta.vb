' Declares the fields of one part of a partial Windows Forms class: two OleDb connection fields,
' color settings, data grid columns, four buttons, and state for the active text box, current row
' and new-record flag.
Option Explicit On
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPreciosTipoVenta
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds Nothing until assigned; declaring it does not open a connection.
    ''' </summary>
    Dim conPoblaciones As OleDbConnection

    Dim strOrden As String
    Dim strDireccion As String
    Dim dblLongitud As Double
    Dim dblLatitud As Double

    Dim carpetaFotos As String

    Dim transicion_Empleados As String
    Dim transicion_pantallaPadre As String


    Dim colorFamilia As Color
    Dim colorFamiliaSelect As Color

    ''' <summary>
    ''' Public fields, so any code holding a reference to the form can set these colors directly.
    ''' </summary>
    Public color_padre As Color
    Public color_resalto As Color
    Public color_boton As Color
    Public color_marcoboton As Color
    Public color_hijo As Color
    Public color_letra As Color
    Public color_cajatexto As Color
    Public color_foco As Color
    Public color_nieto As Color
    Public color_linea As Color


    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods of this class handle these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents Precio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Frame4 As System.Windows.Forms.Panel
    Friend WithEvents LblInfo_Zoom3 As System.Windows.Forms.Label
    Friend WithEvents cmdPedido As System.Windows.Forms.Button
    Friend WithEvents cmdRecogida As System.Windows.Forms.Button
    Friend WithEvents cmdLLevar As System.Windows.Forms.Button
    Friend WithEvents cmdLocal As System.Windows.Forms.Button
    Friend WithEvents NombreSel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecioSel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents codSeleccionados As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents familia As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NomTipoVenta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents descuento As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TipoVentaSel As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Holds only a reference and is Nothing until set, so code reading it must allow for no box
    ''' being active.
    ''' </summary>
    Dim cajaActiva As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Starts as False, and filaActual starts at 0, since Visual Basic gives unset fields these
    ''' default values.
    ''' </summary>
    Dim esNuevo As Boolean
    Dim filaActual As Integer
    Dim conexion As OleDbConnection

    Friend WithEvents objPanel_salones As PanelTactil2017.ObjetoPanel
    Friend WithEvents objpanel_Prov As PanelTactil2017.ObjetoPanel

    ''' <summary>The Tag of the sale type button chosen; empty until one is chosen.</summary>
    Dim salon_actual As String = ""

End Class
