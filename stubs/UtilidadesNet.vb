' Stand-in for the maker's UtilidadesNet library, written from its callers in this program:
' database access (ConexionNet), key filters (ComprobacionesNet), form scaling
' (RedimensionarNet), colours (ColorearNet) and translation (IdiomasNet).
Imports System.Configuration
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing

Namespace Global.UtilidadesNet

    Public Class ConexionNet
        Public _conexion As OleDbConnection

        Public Sub New(conexion As OleDbConnection)
            _conexion = conexion
        End Sub

        ''' <summary>Opens the main database that the BaseDatos setting of the program's .config names, beside the .exe.</summary>
        Public Shared Function AbrirConexion() As ConexionNet
            Dim ruta = IO.Path.Combine(Application.StartupPath, ConfigurationManager.AppSettings("BaseDatos"))
            Dim con As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ruta)
            con.Open()
            Return New ConexionNet(con)
        End Function

        Public Function ConsultaBD_DataTableReader(sql As String) As DataTableReader
            Return _conexion.Consultar(sql).CreateDataReader()
        End Function

        ''' <summary>campos is a list of field=value pairs separated by commas, as the callers build it.</summary>
        Public Function Insert_BD_Local(tabla As String, campos As String, a As String, b As Boolean, c As String) As Integer
            Dim nombres As New List(Of String), valores As New List(Of Object)
            Separar(campos, nombres, valores)
            Return _conexion.Ejecutar("INSERT INTO " & tabla & " (" & String.Join(",", nombres) & ") VALUES (" &
                                      String.Join(",", nombres.Select(Function(n) "?")) & ")", valores)
        End Function

        ''' <summary>With an empty condicion every row of the table is changed.</summary>
        Public Function Update_BD_Local(tabla As String, campos As String, a As String, b As Boolean, condicion As String,
                                        c As Boolean, d As String, e As String, f As String, g As Integer) As Integer
            Dim nombres As New List(Of String), valores As New List(Of Object)
            Separar(campos, nombres, valores)
            Return _conexion.Ejecutar("UPDATE " & tabla & " SET " & String.Join(",", nombres.Select(Function(n) n & "=?")) &
                                      If(condicion = "", "", " WHERE " & condicion), valores)
        End Function

        Public Function Delete_BD_Local(tabla As String, a As String, b As Boolean, condicion As String) As Integer
            Return _conexion.Ejecutar("DELETE FROM " & tabla & If(condicion = "", "", " WHERE " & condicion), Nothing)
        End Function

        ' Splits "a='x',b=Null,c=3," at the commas outside quotes. A field named table.field loses its
        ' table, which Jet allows; quoted values lose their quotes, Null becomes a null value.
        Private Shared Sub Separar(campos As String, nombres As List(Of String), valores As List(Of Object))
            Dim partes As New List(Of String), actual As New System.Text.StringBuilder, comillas As Boolean
            For Each ch In campos
                If ch = "'"c Then comillas = Not comillas
                If ch = ","c AndAlso Not comillas Then
                    partes.Add(actual.ToString()) : actual.Clear()
                Else
                    actual.Append(ch)
                End If
            Next
            partes.Add(actual.ToString())
            For Each p In partes.Where(Function(x) x.Trim() <> "")
                Dim i = p.IndexOf("="c)
                Dim nombre = p.Substring(0, i).Trim()
                nombres.Add(nombre.Substring(nombre.LastIndexOf("."c) + 1))
                Dim valor = p.Substring(i + 1).Trim()
                If valor.StartsWith("'") AndAlso valor.EndsWith("'") AndAlso valor.Length > 1 Then
                    valores.Add(valor.Substring(1, valor.Length - 2).Replace("''", "'"))
                ElseIf valor.ToUpper() = "NULL" Then
                    valores.Add(DBNull.Value)
                Else
                    valores.Add(valor.Trim("("c, ")"c))
                End If
            Next
        End Sub
    End Class

    Public Class ComprobacionesNet
        ''' <summary>
        ''' Key filter for a number with at most decimales decimals: digits, backspace and one
        ''' decimal separator typed right after a digit pass; any other key comes back as Chr(0),
        ''' which the box ignores.
        ''' </summary>
        Public Function textoNumerico(tecla As Char, caja As Object, decimales As Integer) As Char
            Dim texto As String = CType(caja, TextBox).Text, inicio = CType(caja, TextBox).SelectionStart
            Dim separador = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator(0)
            If tecla = ControlChars.Back Then Return tecla
            Dim pos = texto.IndexOf(separador)
            Dim trasDigito = inicio > 0 AndAlso Char.IsDigit(texto(inicio - 1))
            If tecla = "."c OrElse tecla = ","c Then Return If(pos < 0 AndAlso decimales > 0 AndAlso trasDigito, separador, ChrW(0))
            If Not Char.IsDigit(tecla) Then Return ChrW(0)
            If pos >= 0 AndAlso texto.Length - pos - 1 >= decimales AndAlso CType(caja, TextBox).SelectionLength = 0 Then Return ChrW(0)
            Return tecla
        End Function

        Public Function textoSoloNumeros(tecla As Char) As Char
            Return If(Char.IsDigit(tecla) OrElse tecla = ControlChars.Back, tecla, ChrW(0))
        End Function
    End Class

    Public Class RedimensionarNet
        Private _conexion As OleDbConnection

        Public Sub New(conexion As OleDbConnection, disco As String, proc As String)
            _conexion = conexion
        End Sub

        ''' <summary>The size stored in the Resolucion table; the screen's working area when there is none.</summary>
        Public Sub ObtenerDimensiones(ByRef ancho As Double, ByRef alto As Double)
            ancho = Screen.PrimaryScreen.WorkingArea.Width
            alto = Screen.PrimaryScreen.WorkingArea.Height
            Dim dr = New ConexionNet(_conexion).ConsultaBD_DataTableReader("SELECT ancho, alto FROM Resolucion")
            If dr.Read() Then
                ancho = dr("ancho")
                alto = dr("alto")
            End If
        End Sub

        ''' <summary>Scales the form and its controls from the current size to the new one.</summary>
        Public Sub CambiarTamaño(formulario As Form, anchoActual As Double, altoActual As Double,
                                 ByRef anchoNuevo As Double, ByRef altoNuevo As Double, escalarLetra As Boolean)
            If anchoActual <= 0 OrElse altoActual <= 0 Then Return
            Dim fx = CSng(anchoNuevo / anchoActual), fy = CSng(altoNuevo / altoActual)
            formulario.Scale(New SizeF(fx, fy))
            formulario.Size = New Size(CInt(anchoNuevo), CInt(altoNuevo))
        End Sub
    End Class

    Public Class ColorearNet
        Private _colores As New Dictionary(Of String, Color)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Reads the palette (colores: nombre, color as an ARGB integer) from the database.</summary>
        Public Sub New(conexion As OleDbConnection, disco As String, proc As String, formulario As String)
            Dim dr = New ConexionNet(conexion).ConsultaBD_DataTableReader("SELECT nombre, color FROM colores")
            While dr.Read()
                _colores(dr("nombre")) = Color.FromArgb(255, Color.FromArgb(CInt(dr("color"))))
            End While
        End Sub

        Private Function Leer(nombre As String, porDefecto As Color) As Color
            Return If(_colores.ContainsKey(nombre), _colores(nombre), porDefecto)
        End Function

        Public Function Obtenercolorletra() As Color
            Return Leer("letra", Color.Black)
        End Function
        Public Function ObtenerColor_Barras() As Color
            Return Leer("barras", Color.SteelBlue)
        End Function
        Public Function ObtenercolorHijo() As Color
            Return Leer("hijo", Color.WhiteSmoke)
        End Function
        Public Function ObtenerColor_Resalto() As Color
            Return Leer("resalto", Color.Khaki)
        End Function
        Public Function ObtenercolorFondoBoton() As Color
            Return Leer("fondoboton", Color.White)
        End Function
        Public Function ObtenerColor_MarcoBoton() As Color
            Return Leer("marcoboton", Color.Gray)
        End Function
        Public Function ObtenercolorTextBox() As Color
            Return Leer("textbox", Color.White)
        End Function
        Public Function ObtenerColor_Foco() As Color
            Return Leer("foco", Color.LightSkyBlue)
        End Function
        Public Function ObtenercolorNieto() As Color
            Return Leer("nieto", Color.Gainsboro)
        End Function

        ''' <summary>Gives the form the child colour and its text boxes and labels their colours
        ''' (labels on a dark container, such as a black header, keep their own).</summary>
        Public Sub ColorearFormulario(formulario As Control)
            If TypeOf formulario Is Form Then formulario.BackColor = ObtenercolorHijo()
            For Each c As Control In formulario.Controls
                If TypeOf c Is TextBox Then c.BackColor = ObtenercolorTextBox()
                If TypeOf c Is Label AndAlso formulario.BackColor.GetBrightness() >= 0.5 Then c.ForeColor = Obtenercolorletra()
                ColorearFormulario(c)
            Next
        End Sub
    End Class

    Public Class IdiomasNet
        ''' <summary>Sets each control's text from the traducciones table for the active language (idiomas.valor).</summary>
        Public Sub TraducirFormulario(conexion As OleDbConnection, formulario As Form)
            Dim dr = New ConexionNet(conexion).ConsultaBD_DataTableReader(
                "SELECT t.control, t.texto, t.formulario FROM traducciones t INNER JOIN idiomas i ON i.tidioma = t.idioma WHERE i.valor = TRUE")
            While dr.Read()
                If dr("formulario") = formulario.Name Then
                    For Each c In formulario.Controls.Find(dr("control"), True)
                        c.Text = dr("texto")
                    Next
                End If
            End While
        End Sub
    End Class

End Namespace
