' Stand-in for the maker's PanelTactil2017 library: PanelTactil lays out in a grid the ObjetoPanel
' buttons that MostrarLista hands it; ObjetoPanel is a button that carries Valor and raises ClickBoton.
Imports System.Windows.Forms
Imports System.Drawing

Namespace Global.PanelTactil2017

    Public Class PanelTactil
        Inherits Panel

        Public Property ColorActivado As Boolean
        Public Property ColorFondoPanel As Color
        Public Property ColorLabelAccionPanel As Color
        Public Property ColorVisible As Boolean
        Public Property FlechaDerVisible As Boolean
        Public Property FlechaIzqVisible As Boolean
        Public Property MovimientoActivado As Boolean
        Public Property MovimientoVisible As Boolean
        Public Property NumColumnasPanelInterno As Integer = 4
        Public Property NumFilasPanelInterno As Integer = 1

        Public Sub New()
            AutoScroll = True
        End Sub

        Public Sub MostrarLista(lista As List(Of Object))
            Controls.Clear()
            Dim columnas = Math.Max(1, NumColumnasPanelInterno)
            Dim filas = Math.Max(1, NumFilasPanelInterno)
            Dim ancho = (ClientSize.Width - 4) \ columnas, alto = (ClientSize.Height - 4) \ filas
            For i = 0 To lista.Count - 1
                Dim boton As ObjetoPanel = lista(i)
                boton.Anchor = AnchorStyles.Top Or AnchorStyles.Left
                boton.SetBounds(2 + (i Mod columnas) * ancho, 2 + (i \ columnas) * alto, ancho - 2, alto - 2)
                Controls.Add(boton)
            Next
        End Sub
    End Class

    Public Class ObjetoPanel
        Inherits Button

        Public Property Valor As Object
        Public Property MostrarImagen As Boolean
        Public Property VisibleLabel As Boolean
        Public Property ColorLetraLabel As Color
        Public Property AlineacionTextoLabel As ContentAlignment
        Public Property ModoTamañoImagenPictureBox As PictureBoxSizeMode

        Public Event ClickBoton(sender As Object, objeto As ObjetoPanel)

        Public Property ImagenPictureBox As Image
            Get
                Return Image
            End Get
            Set(value As Image)
                Image = value
            End Set
        End Property

        Public Property ColorBoton As Color
            Get
                Return BackColor
            End Get
            Set(value As Color)
                BackColor = value
            End Set
        End Property

        Public Property FuenteTextoBoton As Font
            Get
                Return Font
            End Get
            Set(value As Font)
                Font = value
            End Set
        End Property

        Public Property TextoBoton As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickBoton(Me, Me)
        End Sub
    End Class

End Namespace
