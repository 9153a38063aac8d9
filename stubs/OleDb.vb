' Stand-in for the Jet/ACE OLE DB provider (System.Data.OleDb), which Mono does not implement.
' Each .mdb/.accdb named in a connection string is a SQLite file at that path; the work is
' handed to SQLite through Mono.Data.Sqlite. Only the members that the program calls are here.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Private _sqlite As SqliteConnection

        Public Sub New(cadena As String)
            ConnectionString = cadena
        End Sub

        Public ReadOnly Property DataSource As String
            Get
                Dim m = Regex.Match(ConnectionString, "data source\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                Return If(m.Success, m.Groups(1).Value.Trim(), "")
            End Get
        End Property

        Public Sub Open()
            Dim ruta As String = DataSource.Replace("\", "/")
            If Not File.Exists(ruta) Then Throw New FileNotFoundException("No se encuentra la base de datos.", ruta)
            _sqlite = New SqliteConnection("Data Source=" & ruta)
            _sqlite.Open()
        End Sub

        Public Sub Close()
            If _sqlite IsNot Nothing Then _sqlite.Close()
            _sqlite = Nothing
        End Sub

        ''' <summary>Runs a command; like Jet's adapter, a closed connection is opened for it.</summary>
        Friend Function Comando(sql As String, valores As IList(Of Object)) As SqliteCommand
            If _sqlite Is Nothing Then Open()
            Dim cmd As New SqliteCommand(sql, _sqlite)
            If valores IsNot Nothing Then
                For Each v In valores
                    cmd.Parameters.Add(New SqliteParameter With {.Value = v})
                Next
            End If
            Return cmd
        End Function

        Friend Function Ejecutar(sql As String, valores As IList(Of Object)) As Integer
            Using cmd = Comando(sql, valores)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Reads a query into a table. Columns declared FECHA hold dates as text in the current
        ''' culture and come back as dates; a text with no date part is a time with no date, as Jet
        ''' keeps it. An unaliased expression column is named as Jet names
        ''' it: Expr1000 for the first column, Expr1001 for the second, and so on.
        ''' </summary>
        Friend Function Consultar(sql As String) As DataTable
            Dim tabla As New DataTable()
            Using cmd = Comando(sql, Nothing), lector = cmd.ExecuteReader()
                Dim filas As New List(Of Object())
                For i = 0 To lector.FieldCount - 1
                    Dim nombre = lector.GetName(i)
                    If Not Regex.IsMatch(nombre, "^\w+$") Then nombre = "Expr" & (1000 + i)
                    While tabla.Columns.Contains(nombre)
                        nombre &= "1"
                    End While
                    tabla.Columns.Add(nombre, GetType(Object))
                Next
                While lector.Read()
                    Dim fila(lector.FieldCount - 1) As Object
                    For i = 0 To lector.FieldCount - 1
                        fila(i) = lector.GetValue(i)
                        If TypeOf fila(i) Is String AndAlso lector.GetDataTypeName(i).ToUpper() = "FECHA" Then
                            Dim fecha As Date
                            fila(i) = If(Date.TryParse(fila(i), Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.NoCurrentDateDefault, fecha), CObj(fecha), DBNull.Value)
                        End If
                    Next
                    filas.Add(fila)
                End While
                ' Each column takes the type that all its values share, as a typed Jet column would.
                For i = 0 To tabla.Columns.Count - 1
                    Dim tipos = filas.Where(Function(f) Not IsDBNull(f(i))).Select(Function(f) f(i).GetType()).Distinct().ToList()
                    If tipos.Count = 1 Then tabla.Columns(i).DataType = tipos(0)
                Next
                For Each f In filas
                    tabla.Rows.Add(f)
                Next
            End Using
            Return tabla
        End Function
    End Class

    Public Class OleDbDataAdapter
        Private _sql As String
        Private _conexion As OleDbConnection

        Public Sub New(sql As String, conexion As OleDbConnection)
            _sql = sql
            _conexion = conexion
        End Sub

        Public Function Fill(ds As DataSet, nombreTabla As String) As Integer
            Dim tabla = _conexion.Consultar(_sql)
            tabla.TableName = nombreTabla
            ds.Tables.Add(tabla)
            Return tabla.Rows.Count
        End Function
    End Class

End Namespace
