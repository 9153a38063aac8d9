' Declares types nested in frmPrecioSalones. Salon gets a read-only barra flag, and FamiliaObj
' holds a family's code, name, image, color, menu flag, price and tax behind getters with no
' setters.
Imports System.Data.SqlClient
Imports UtilidadesNet

Partial Public Class frmPrecioSalones
    Inherits Form

    Partial Public Class Salon

        ''' <summary>
        ''' Returns _barra directly, so callers can read the flag through this property but cannot
        ''' change it.
        ''' </summary>
        Public ReadOnly Property barra As Boolean
            Get
                Return Me._barra
            End Get
        End Property
    End Class

    Public Class FamiliaObj
        Private _codigo As String
        Private _nombre As String
        Private _imagen As String
        Private _color As String
        Private _menu As Boolean
        Private _precio As Double
        Private _impuesto As Double

        ''' <summary>
        ''' Stores the four arguments exactly as given, with no checks, so Nothing or empty strings
        ''' reach the matching properties unchanged.
        ''' </summary>
        Sub New(cod As String, nombre As String, imagen As String, color As String)
            Me._codigo = cod
            Me._nombre = nombre
            Me._imagen = imagen
            Me._color = color
        End Sub
        ''' <summary>
        ''' The constructor does not set impuesto, menu or precio, and these properties have no
        ''' setters.
        ''' </summary>
        Public ReadOnly Property impuesto As Double
            Get
                Return Me._impuesto
            End Get
        End Property
        Public ReadOnly Property menu As Boolean
            Get
                Return Me._menu
            End Get
        End Property
        Public ReadOnly Property precio As Double
            Get
                Return Me._precio
            End Get
        End Property
        Public ReadOnly Property codigo As String
            Get
                Return Me._codigo
            End Get
        End Property
        Public ReadOnly Property nombre As String
            Get
                Return Me._nombre
            End Get
        End Property
        Public ReadOnly Property imagen As String
            Get
                Return Me._imagen
            End Get
        End Property
        Public ReadOnly Property color As String
            Get
                Return Me._color
            End Get
        End Property
    End Class

End Class
