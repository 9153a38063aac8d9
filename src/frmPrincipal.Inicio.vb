' Runs a form whose buttons, panels and on-screen keypad edit a named entry with date and hour
' fields, and that connects to Jet databases. The form is a single shared instance, built through
' Instance and forgotten on closing, and lanzarPrincipal must run first because it sizes, colours
' and translates the form and fills the public colour fields. Focus handlers store the focused box
' in elemento, and the keypad handler then writes each key's Tag into that box. ancho_form and
' alto_form hold a baseline size that the resize routines save and restore.
Imports System.IO
Imports System.Data.OleDb
Imports UtilidadesNet
Imports System.Math

Partial Public Class frmPrincipal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by cmdnuevo_Click when a new entry starts; no other code here reads it.
    ''' </summary>
    Dim codigo As String
    ''' <summary>
    ''' Counts flashes of bt_anadirproductos and is set back to zero when flashing stops, so the
    ''' next time the timer is enabled it gets a full run.
    ''' </summary>
    Dim contadoranadirproductos As Integer
    ''' <summary>
    ''' True while bt_anadirproductos shows yellow; each timer tick flips it.
    ''' </summary>
    Dim iluminar As Boolean

    Private comprobaciones As ComprobacionesNet
    ''' <summary>
    ''' The box that last got focus through Txt_nombrelista_GotFocus; EscribirTeclado writes into it
    ''' and does nothing while it is Nothing.
    ''' </summary>
    Dim elemento As TextBox
    ''' <summary>
    ''' Passed with each keystroke only when elemento is the barcode box.
    ''' </summary>
    Dim longi As Integer
    Dim conexion As OleDbConnection
    Dim conexionInformes As OleDbConnection
    Dim redimen As RedimensionarNet
    Dim colorear As ColorearNet
    ''' <summary>
    ''' First holds the stored dimensions read by redimen, then the size in pixels that
    ''' RecuperarTamaño returns to.
    ''' </summary>
    Dim ancho_form As Double
    Dim alto_form As Double
    ''' <summary>
    ''' When this equals "disconecta", Idiomas skips translation.
    ''' </summary>
    Dim disco_traduc As String
    Dim Idioma As IdiomasNet
    Dim _color_normal As Color

    ''' <summary>
    ''' These stay as an empty Color until lanzarPrincipal copies them from colorear, so anything
    ''' that paints with them earlier, such as color_foco in the focus handler, uses that empty
    ''' value.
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

    ''' <summary>
    ''' The one live form handed out by Instance; FormClosing clears it so the next Instance call
    ''' builds a new form.
    ''' </summary>
    Private Shared _Instance As frmPrincipal

    Private components As System.ComponentModel.IContainer

    Friend WithEvents tmrIdiomas As Timer
    Friend WithEvents cmdnuevo As Button
    Friend WithEvents bt_volverlista As Button
    Friend WithEvents bt_cancelar As Button
    Friend WithEvents bt_aceptar As Button
    Friend WithEvents bt_salir As Button
    Friend WithEvents panel_listaprecios As Panel
    Friend WithEvents Panel_lista As Panel
    Friend WithEvents Panel_productosincluidos As Panel
    Friend WithEvents Panel_lista_producto As Panel
    Friend WithEvents bt_anadirproductos As Button
    Friend WithEvents grid_productosincluidos As DataGridView
    Friend WithEvents lb_codigolista As Label
    Friend WithEvents Txt_nombrelista As TextBox
    Friend WithEvents DateTimePicker_hasta As DateTimePicker
    Friend WithEvents DateTimePicker_desde As DateTimePicker
    Friend WithEvents Timer_anadirproductos As Timer
    Friend WithEvents DateTimePicker_horadesde As TextBox
    Friend WithEvents DateTimePicker_horahasta As TextBox

    ''' <summary>
    ''' Switches to add mode: only accept and cancel stay visible, the grid and fields are cleared,
    ''' the hour boxes get text from ObtenerCodigo, and Panel_lista is shown in place of
    ''' panel_listaprecios.
    ''' </summary>
    Private Sub cmdnuevo_Click(sender As Object, e As EventArgs) Handles cmdnuevo.Click
        ModoEdicion = ConstBotonAniadir
        bt_aceptar.Visible = True
        bt_cancelar.Visible = True
        cmdnuevo.Visible = False
        bt_volverlista.Visible = False
        bt_salir.Visible = False

        codigo = g_clsObtenerCodigo.ObtenerCodigo(15708)

        ' Clearing the grid keeps rows from the previously shown entry from carrying into the new
        ' one.
        grid_productosincluidos.Rows.Clear()

        Txt_nombrelista.Text = ""
        DateTimePicker_desde.Text = DateTime.Today
        DateTimePicker_hasta.Text = DateTime.Today

        DateTimePicker_horadesde.Text = g_clsObtenerCodigo.ObtenerCodigo(15965)
        DateTimePicker_horahasta.Text = g_clsObtenerCodigo.ObtenerCodigo(15976)

        panel_listaprecios.Visible = False
        Panel_lista.Visible = True
        Panel_lista_producto.Visible = False
        Panel_productosincluidos.Visible = False

        Panel_lista.Top = panel_listaprecios.Top
        Panel_lista.Left = panel_listaprecios.Left

        Txt_nombrelista.Enabled = True
        DateTimePicker_desde.Enabled = True
        DateTimePicker_hasta.Enabled = True
        DateTimePicker_horadesde.Enabled = True
        DateTimePicker_horahasta.Enabled = True

        ' Focus raises GotFocus, which makes the name box elemento and selects its text, so the
        ' first keypad press replaces it.
        Txt_nombrelista.Focus()
        Txt_nombrelista.BackColor = color_foco

        lb_codigolista.Text = ""
    End Sub
    ''' <summary>
    ''' Only shows a message when the name is empty; it returns nothing, so a caller cannot learn
    ''' from it whether the check failed.
    ''' </summary>
    Sub datosobligatorios()

        If Txt_nombrelista.Text = "" Then
            MsgBox(g_clsObtenerCodigo.ObtenerCodigo(15987))
        End If
    End Sub


    Private Sub Txt_nombrelista_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub


    ''' <summary>
    ''' Each tick swaps yellow and color_boton. Starting at zero and not lit, ticks 1 to 100 toggle
    ''' the colour 100 times, ending on color_boton, and tick 101 stops the timer and resets the
    ''' counter.
    ''' </summary>
    Private Sub Timer_anadirproductos_Tick(sender As Object, e As EventArgs) Handles Timer_anadirproductos.Tick
        If contadoranadirproductos >= 100 Then
            Timer_anadirproductos.Enabled = False
            contadoranadirproductos = 0

        Else
            contadoranadirproductos = contadoranadirproductos + 1
            If iluminar = False Then
                bt_anadirproductos.BackColor = Color.Yellow
                iluminar = True
            Else
                bt_anadirproductos.BackColor = color_boton
                iluminar = False
            End If
        End If
    End Sub

    Private Sub cmdComercia_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub frmPrincipal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        _Instance = Nothing
    End Sub

    ''' <summary>
    ''' One handler for every keypad button; the key comes from each button's Tag, not from the
    ''' button itself.
    ''' </summary>
    Private Sub EscribirTecla(sender As Object, e As EventArgs) Handles bt_1.Click, bt_0.Click, bt_2.Click, bt_3.Click, bt_4.Click, _
        bt_5.Click, bt_6.Click, bt_7.Click, bt_8.Click, bt_9.Click, _
        Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button32.Click, Button28.Click, Button27.Click, Button26.Click, Button25.Click, _
        Button24.Click, Button22.Click, Button10.Click, Button9.Click, Button2.Click, Button5.Click, Button17.Click, Button16.Click, Button15.Click, _
        Button21.Click, bt_ce.Click, Button36.Click, Button35.Click, Button34.Click, Button33.Click, Button31.Click, _
        Button30.Click, Button29.Click, Button23.Click


        EscribirTeclado(sender)

    End Sub
    ''' <summary>
    ''' Tag is an Object bound late: a tag longer than one character is compared as a Boolean, so
    ''' the text "False" gives Backspace and "True" gives Space, and a single-character tag gives
    ''' that character's code.
    ''' </summary>
    Public Sub EscribirTeclado(tecla As Object)
        Dim codigoTecla As Integer
        If Not (elemento Is Nothing) Then
            ' After Txt_nombrelista_GotFocus selects all the text, the first key replaces the
            ' contents instead of appending to them.
            If elemento.SelectionLength = elemento.Text.Length Then elemento.Text = ""
            ' The caret moves to the end, so keys always append whatever the caret position was.
            elemento.SelectionStart = elemento.Text.Length

            Dim objBtn As Button = DirectCast(tecla, Button)

            If objBtn.Tag.Length > 1 Then
                If objBtn.Tag = False Then
                    codigoTecla = Keys.Back
                Else
                    If objBtn.Tag = True Then
                        codigoTecla = Keys.Space
                    End If
                End If
            Else
                Dim c As Char = CChar(objBtn.Tag)
                Select Case elemento.Name
                    ' Only the barcode box passes the key through comprobaciones.textoNumerico with longi;
                    ' every other box takes the tag character unchanged.
                    Case "Txt_codigobarras"
                        c = comprobaciones.textoNumerico(CChar(objBtn.Tag), elemento, longi)
                    Case Else
                End Select
                ' The code goes back through Chr when appended; a tag of "7", for example, gives
                ' 55 and then writes "7".
                codigoTecla = Asc(c)
            End If

            ' While this is active, a failing statement is skipped and the next one runs; GoTo 0
            ' restores normal error raising.
            On Error Resume Next 'Para capturar el error que salta al escribir algo no numérico en un valor numérico'
            If Not elemento.ReadOnly Then
                ' Backspace on an empty box does nothing, and Enter is never written into the
                ' text.
                If codigoTecla = Keys.Back And (Len(elemento.Text) > 0) Then
                    elemento.Text = elemento.Text.Substring(0, Len(elemento.Text) - 1)
                Else
                    If codigoTecla <> Keys.Back And codigoTecla <> Keys.Enter Then
                        elemento.Text = elemento.Text + Chr(codigoTecla)
                    End If
                End If
            End If
            On Error GoTo 0
        End If
    End Sub
    ''' <summary>
    ''' Shared by five boxes; sender is an Object, so BackColor and SelectAll are called late-bound.
    ''' </summary>
    Private Sub Txt_nombrelista_GotFocus(sender As Object, e As EventArgs) Handles Txt_nombrelista.GotFocus, DateTimePicker_horadesde.GotFocus, DateTimePicker_horahasta.GotFocus, txtTerminal.GotFocus, txt_nuevoprecio.GotFocus


        elemento = sender
        sender.backcolor = color_foco
        sender.selectall()

    End Sub

    Private Sub Txt_nombrelista_LostFocus(sender As Object, e As EventArgs) Handles Txt_nombrelista.LostFocus, DateTimePicker_horadesde.LostFocus, DateTimePicker_horahasta.LostFocus, txtTerminal.LostFocus, txt_nuevoprecio.LostFocus

        ' The colour comes straight from colorear, not from color_cajatexto.
        sender.backcolor = colorear.ObtenercolorTextBox

    End Sub

    ''' <summary>
    ''' Builds the form on the first call only; later calls bring the existing form forward, and
    ''' their arguments are ignored.
    ''' </summary>
    Public Shared ReadOnly Property Instance(conexion As OleDbConnection, disco As String, proc As String, idiomaTrad As String) As frmPrincipal
        Get
            If _Instance Is Nothing Then
                _Instance = New frmPrincipal(conexion, disco, proc, idiomaTrad)
            Else
                _Instance.Activate()
            End If
            Return _Instance
        End Get
    End Property
    ''' <summary>
    ''' Order matters: sizing, then colouring and scaling, then translation, and the colour fields
    ''' are filled last.
    ''' </summary>
    Public Sub lanzarPrincipal()

        TamañoInicial()

        colorear.ColorearFormulario(Me)

        ' The form is scaled from its designer size to the stored dimensions. The size it ends at
        ' becomes the baseline that RecuperarTamaño returns to.
        redimen.ObtenerDimensiones(ancho_form, alto_form)
        redimen.CambiarTamaño(Me, Me.Width, Me.Height, ancho_form, alto_form, True)

        ' The size the form actually reached, not the stored figures, becomes the baseline.
        ancho_form = Me.Width
        alto_form = Me.Height

        Idiomas()

        color_letra = colorear.Obtenercolorletra
        color_padre = colorear.ObtenercolorHijo
        color_resalto = colorear.ObtenerColor_Resalto
        color_boton = colorear.ObtenercolorFondoBoton
        color_marcoboton = colorear.ObtenerColor_MarcoBoton
        color_hijo = colorear.ObtenercolorHijo
        color_letra = colorear.Obtenercolorletra
        color_cajatexto = colorear.ObtenercolorTextBox
        color_foco = colorear.ObtenerColor_Foco
        color_nieto = colorear.ObtenercolorNieto
        color_linea = colorear.ObtenerColor_Barras
    End Sub
    ''' <summary>
    ''' Translation reads through conexion, so that connection has to be usable when lanzarPrincipal
    ''' runs.
    ''' </summary>
    Private Sub Idiomas()
        If disco_traduc <> "disconecta" Then
            Idioma = New IdiomasNet
            Idioma.TraducirFormulario(conexion, Me)
        End If
    End Sub
    Public Sub AbroConexionInformes()
        Dim strcnx As String
        ' This only builds conexionInformes; it does not open it.
        strcnx = "Provider=" + "Microsoft.Jet.OLEDB.4.0" + ";" + "Data Source" + "=" + System.Windows.Forms.Application.StartupPath + "\GstCms.mdb;"
        conexionInformes = New OleDbConnection(strcnx)
    End Sub
    ''' <summary>
    ''' Lets the user pick a file and opens a Jet connection to it; only a successful open leaves
    ''' the new connection in conexion. Cancelling the dialog or an empty file name changes nothing.
    ''' </summary>
    Private Sub AbrirBaseDatos()
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.Title = g_clsNameForm.ObtenerNameForm(222)
        openFileDialog1.InitialDirectory = g_clsNameForm.ObtenerNameForm(299)
        openFileDialog1.Filter = g_clsNameForm.ObtenerNameForm(340)
        ' FilterIndex is one-based, so this preselects the second entry of the filter.
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Dim basedatos As String = openFileDialog1.FileName

                If (basedatos).Length > 0 Then
                    Dim strcnx As String
                    strcnx = "Provider=" + "Microsoft.Jet.OLEDB.4.0" + ";" + "Data Source" + "=" + basedatos

                    Dim anterior = conexion
                    conexion = New OleDbConnection(strcnx)

                    ' An open failure puts the previous connection back and goes to the message below.
                    Try
                        conexion.Open()
                    Catch ex As Exception
                        conexion = anterior
                        Throw
                    End Try

                End If

            Catch Ex As Exception
                MessageBox.Show(g_clsNameForm.ObtenerNameForm(401) & Ex.Message)
            End Try
        Else

        End If
    End Sub

    Function obtenerNombreBD() As String
        Dim bd As String = ""
        ' Keeps the data source's file name up to the first occurrence of the separator from
        ' ObtenerNameForm(508), or the whole name if it does not occur, and returns it in upper
        ' case.
        bd = Split(Path.GetFileName(conexion.DataSource), g_clsNameForm.ObtenerNameForm(508))(0)
        Return UCase(bd)
    End Function
    Public Sub ObtenerDisco_Procesador(ByRef disco As String, ByRef procesador As String)
        ' Both outputs are cleared first, so they come back empty when the query returns no row.
        disco = ""
        procesador = ""
        Dim strcnx As String
        strcnx = "Provider=" + "Microsoft.Jet.OLEDB.4.0" + ";" + "Data Source" + "=" + System.Windows.Forms.Application.StartupPath + "\GstCms.mdb;"
        Dim myConn As OleDbConnection
        myConn = New OleDbConnection(strcnx)
        myConn.Open()
        Dim c As New ConexionNet(myConn)
        Dim mydata As DataTableReader
        Dim sql As String


        sql = g_clsNameForm.ObtenerNameForm(511)

        mydata = c.ConsultaBD_DataTableReader(sql)

        ' Only the first row is read.
        If mydata.Read Then
            disco = mydata.Item(g_clsNameForm.ObtenerNameForm(572)) 'Disco Duro
            procesador = mydata.Item(g_clsNameForm.ObtenerNameForm(583))    'Procesador
        End If

        myConn.Close()

    End Sub


    ''' <summary>
    ''' Records the current size as the baseline for RecuperarTamaño.
    ''' </summary>
    Private Sub GuardarTamaño(sender As Object, e As EventArgs)
        ancho_form = Me.Width
        alto_form = Me.Height
    End Sub

    ''' <summary>
    ''' Puts the form back to the baseline size, then scales the controls from the size it had to
    ''' the baseline, and stores the size it ends at as the new baseline.
    ''' </summary>
    Private Sub RecuperarTamaño(sender As Object, e As EventArgs)
        Dim ancho_actual As Double = Me.Width
        Dim alto_actual As Double = Me.Height
        Me.Width = ancho_form
        Me.Height = alto_form

        redimen.CambiarTamaño(Me, ancho_actual, alto_actual, ancho_form, alto_form, True)

        ancho_form = Me.Width
        alto_form = Me.Height
    End Sub


    Private Sub cbb_tiposdeprecio_DropDown(sender As Object, e As EventArgs)
    End Sub


    Private Sub tmrIdiomas_Tick(sender As Object, e As EventArgs)
        ' The timer turns itself off on its first tick, so it fires once for each time it is
        ' enabled.
        tmrIdiomas.Enabled = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
