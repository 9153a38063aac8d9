Imports UtilidadesNet

''' <summary>
''' Key filters of the text boxes, through the library's ComprobacionesNet.
''' </summary>
Public Module UtilidadCadenas

    ''' <summary>
    ''' A single instance, created on first use of the module, serves every key filter below.
    ''' </summary>
    Private comprobaciones As New ComprobacionesNet

    Public Function textoNumerico(tecla As Char, caja As Object, decimales As Integer) As Char
        Return comprobaciones.textoNumerico(tecla, caja, decimales)
    End Function

    ''' <summary>
    ''' Gives the same result as calling textoNumerico with decimales set to 2.
    ''' </summary>
    Public Function textoNumericoDosDecimales(tecla As Char, caja As Object) As Char
        Return comprobaciones.textoNumerico(tecla, caja, 2)
    End Function

    ''' <summary>
    ''' The on-screen keypad calls this when ct_buscar_c has focus.
    ''' </summary>
    Public Function textoSoloNumeros(tecla As Char) As Char
        Return comprobaciones.textoSoloNumeros(tecla)
    End Function

End Module
