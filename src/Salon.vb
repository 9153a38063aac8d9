Partial Public Class frmPreciosTipoVenta
    Partial Public Class Salon

        Private _codigo As String
        Private _numSalon As String
        Private _imagen As String
        Private _recargo As Integer
        Private _color As String
        Private _nombre As String
        Private _barra As Boolean

        ''' <summary>
        ''' Copies each argument into its matching field with no checks or conversion, so a Nothing
        ''' or empty string is kept as given; the argument order differs from the assignment order,
        ''' which has no effect.
        ''' </summary>
        Public Sub New(codigo As String, numSalon As String, imagen As String, recargo As Integer, color As String, nombre As String, barra As Boolean)
            _codigo = codigo
            _numSalon = numSalon
            _imagen = imagen
            _color = color
            _nombre = nombre
            _recargo = recargo
            _barra = barra

        End Sub

        ''' <summary>
        ''' The read-only properties return the constructor's values unchanged and have no setter,
        ''' so callers can read but not replace them through these.
        ''' </summary>
        ReadOnly Property codigo() As String
            Get
                Return _codigo
            End Get
        End Property

        ReadOnly Property nombre() As String
            Get
                Return _nombre
            End Get
        End Property

        ReadOnly Property imagen() As String
            Get
                Return _imagen
            End Get
        End Property

    End Class


End Class
