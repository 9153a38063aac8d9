' Declares the state of a Windows Forms form: a ConexionNet connection, scratch strings, numbers
' and colours, the codes of the chosen family and salon, a public colour set, and the buttons,
' grid columns, panel, label and panel objects it exposes. Nothing here is initialised, so each
' field starts as Nothing, zero, False or an empty Color until code assigns it. Declaring the
' controls WithEvents lets Handles clauses bind event handlers to them.
Imports System.Data.OleDb
Imports UtilidadesNet
Imports PanelTactil2017
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrecioSalones
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds Nothing until assigned, so any use before then raises a NullReferenceException.
    ''' </summary>
    Private cnn As ConexionNet
    Private strAux1 As String
    Private strAux2 As String

    ''' <summary>
    ''' Both default to 0.0 until set.
    ''' </summary>
    Private dblValor1 As Double
    Private dblValor2 As Double
    Private codFamilia As String 'codigo de la familia seleccionada
    Private codSalon As String 'codigo del salon seleccionado
    Private campoProducto As String 'Campo del producto
    Private colorAux1 As Color
    Private colorAux2 As Color
    'Colores que identifican los niveles de los controles:
    'Cogemos nombres descriptivos dependiendo del nivel al que pertenezcan.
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

    ''' <summary>
    ''' Stays Nothing unless a component container is created and assigned to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' As Friend WithEvents fields, these controls are reachable from anywhere in the assembly, and
    ''' reassigning one moves its Handles bindings to the new instance.
    ''' </summary>
    Friend WithEvents bt_6 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents bt_5 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents bt_4 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents bt_1 As Button
    Friend WithEvents bt_2 As Button
    Friend WithEvents bt_3 As Button
    Friend WithEvents bt_7 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents bt_0 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents bt_ce As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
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
    ''' <summary>
    ''' These are column objects only; they show data once they are added to a DataGridView's
    ''' Columns collection.
    ''' </summary>
    Friend WithEvents NombreSel As DataGridViewTextBoxColumn
    Friend WithEvents PrecioSel As DataGridViewTextBoxColumn
    Friend WithEvents codSeleccionados As DataGridViewTextBoxColumn
    Friend WithEvents familia As DataGridViewTextBoxColumn
    Friend WithEvents NomSalon As DataGridViewTextBoxColumn
    Friend WithEvents descuento As DataGridViewTextBoxColumn
    Friend WithEvents SalonSel As DataGridViewTextBoxColumn
    Friend WithEvents frPrecioNuevo As Panel
    Friend WithEvents lblFamilia As Label

    ''' <summary>
    ''' Dim at class level makes these Private; they start as False and 0.
    ''' </summary>
    Dim indicador As Boolean
    Dim indice As Integer

    ''' <summary>
    ''' Any Handles clauses for these panel objects stop firing while the field is Nothing.
    ''' </summary>
    Friend WithEvents objPanel_salones As ObjetoPanel
    Friend WithEvents objpanel_Prov As ObjetoPanel
End Class
