Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>Test databases made from the program's schema, and access to the forms' controls.</summary>
Public Module Apoyo

    Public ReadOnly Carpeta As String = Application.StartupPath

    ''' <summary>Makes a database file from the schema plus the given SQL and returns an open connection to it.</summary>
    Public Function CrearBD(nombre As String, Optional sql As String = "") As Object
        Dim ruta = Path.Combine(Carpeta, nombre)
        Directory.CreateDirectory(Path.GetDirectoryName(ruta))
        If File.Exists(ruta) Then File.Delete(ruta)
        Using con As New SqliteConnection("Data Source=" & ruta)
            con.Open()
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(Carpeta, "esquema.sql")) & sql, con)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' The program's own OleDbConnection (its stand-in for Jet), named through reflection because
        ' System.Data holds a type of the same name.
        Dim oledb = Activator.CreateInstance(GetType(Lista_Precios.frmSelAccion).Assembly.GetType("System.Data.OleDb.OleDbConnection"),
                                             "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ruta)
        oledb.Open()
        Return oledb
    End Function

    Public Function Valor(con As Object, sql As String) As Object
        Dim dr = New UtilidadesNet.ConexionNet(con).ConsultaBD_DataTableReader(sql)
        Return If(dr.Read(), dr(0), Nothing)
    End Function

    Public Function Control(Of T)(formulario As Object, nombre As String) As T
        Dim p = formulario.GetType().GetProperty(nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase)
        If p IsNot Nothing Then Return p.GetValue(formulario)
        Return formulario.GetType().GetField(nombre, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase).GetValue(formulario)
    End Function

    Public Sub Llamar(formulario As Object, metodo As String, ParamArray argumentos() As Object)
        formulario.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(formulario, argumentos)
    End Sub

    ''' <summary>Clicks the button with that text in one of a form's touch panels.</summary>
    Public Sub Pulsar(formulario As Object, panel As String, texto As String)
        Control(Of PanelTactil2017.PanelTactil)(formulario, panel).Controls.Cast(Of PanelTactil2017.ObjetoPanel).Single(Function(b) b.Text = texto).PerformClick()
    End Sub

    ''' <summary>Clicks row fila of a price screen's product grid; returns the messages it shows.</summary>
    Public Function ClicProducto(formulario As Object, fila As Integer) As List(Of String)
        Return ConMensajes(Sub() Llamar(formulario, "gridProductos_CellClick", Nothing, New DataGridViewCellEventArgs(0, fila)))
    End Function

    ''' <summary>Types texto into caja as the keyboard does: each key goes through the box's KeyPress handlers and, unless they turn it into Chr(0), is written at the caret.</summary>
    Public Sub Teclear(caja As TextBox, texto As String)
        For Each tecla In texto
            Dim e As New KeyPressEventArgs(tecla)
            Llamar(caja, "OnKeyPress", e)
            If e.KeyChar <> ChrW(0) Then caja.SelectedText = e.KeyChar
        Next
    End Sub

    Public Function Nombres(rejilla As DataGridView, columna As String) As List(Of String)
        Return rejilla.Rows.Cast(Of DataGridViewRow).Select(Function(f) CStr(f.Cells(columna).Value)).ToList()
    End Function

    ''' <summary>
    ''' Runs accion and answers every message box it opens with respuesta; returns the texts of
    ''' those message boxes, so that no test waits on a modal dialog.
    ''' </summary>
    Public Function ConMensajes(accion As Action, Optional respuesta As DialogResult = DialogResult.OK) As List(Of String)
        Dim textos As New List(Of String)
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       If campo IsNot Nothing Then
                                           textos.Add(campo.GetValue(f))
                                           f.DialogResult = respuesta
                                       End If
                                   Next
                               End Sub
        reloj.Start()
        Try
            accion()
        Finally
            reloj.Stop()
        End Try
        Return textos
    End Function

End Module
