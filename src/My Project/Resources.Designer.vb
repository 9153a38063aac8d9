Namespace My.Resources

    'Strings of the program, read from Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Lista_Precios.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property CADENA_ABRIR_IMAGEN_FILTRO() As String
            Get
                Return ResourceManager.GetString("CADENA_ABRIR_IMAGEN_FILTRO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CADENA_ACCES() As String
            Get
                Return ResourceManager.GetString("CADENA_ACCES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CADENA_BD_INFORMES() As String
            Get
                Return ResourceManager.GetString("CADENA_BD_INFORMES", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CADENA_DAIQUIRI() As String
            Get
                Return ResourceManager.GetString("CADENA_DAIQUIRI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CADENA_DAIQUIRI_2() As String
            Get
                Return ResourceManager.GetString("CADENA_DAIQUIRI_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CADENA_PUNTO() As String
            Get
                Return ResourceManager.GetString("CADENA_PUNTO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CADENA_VACIA() As String
            Get
                Return ResourceManager.GetString("CADENA_VACIA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CodigoPrecio() As String
            Get
                Return ResourceManager.GetString("CodigoPrecio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Codigo_precio() As String
            Get
                Return ResourceManager.GetString("Codigo_precio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ERR_AL_ABRIR_BD() As String
            Get
                Return ResourceManager.GetString("ERR_AL_ABRIR_BD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FILTRO_LENGUAJE_SQL() As String
            Get
                Return ResourceManager.GetString("FILTRO_LENGUAJE_SQL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FORMATO_FECHA() As String
            Get
                Return ResourceManager.GetString("FORMATO_FECHA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FORMATO_FECHA_2() As String
            Get
                Return ResourceManager.GetString("FORMATO_FECHA_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FORMATO_FECHA_3() As String
            Get
                Return ResourceManager.GetString("FORMATO_FECHA_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FORMATO_HORA() As String
            Get
                Return ResourceManager.GetString("FORMATO_HORA", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fecha_Alta() As String
            Get
                Return ResourceManager.GetString("Fecha_Alta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fecha_desde() As String
            Get
                Return ResourceManager.GetString("Fecha_desde", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fecha_hasta() As String
            Get
                Return ResourceManager.GetString("Fecha_hasta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hora_desde() As String
            Get
                Return ResourceManager.GetString("Hora_desde", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hora_hasta() As String
            Get
                Return ResourceManager.GetString("Hora_hasta", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Idioma() As String
            Get
                Return ResourceManager.GetString("Idioma", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Menu_principal_MSG01() As String
            Get
                Return ResourceManager.GetString("Menu_principal_MSG01", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nombre() As String
            Get
                Return ResourceManager.GetString("Nombre", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PRECIO_ACTIVO() As String
            Get
                Return ResourceManager.GetString("PRECIO_ACTIVO", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ParentesisFinCampos() As String
            Get
                Return ResourceManager.GetString("ParentesisFinCampos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PrecioActivado() As String
            Get
                Return ResourceManager.GetString("PrecioActivado", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TITULO_DAIQUIRI() As String
            Get
                Return ResourceManager.GetString("TITULO_DAIQUIRI", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TTL_ABRIR_BD() As String
            Get
                Return ResourceManager.GetString("TTL_ABRIR_BD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property borra() As String
            Get
                Return ResourceManager.GetString("borra", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property codigo() As String
            Get
                Return ResourceManager.GetString("codigo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property columna_activa() As String
            Get
                Return ResourceManager.GetString("columna_activa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property columna_numProductos() As String
            Get
                Return ResourceManager.GetString("columna_numProductos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property disco_de_trabajo() As String
            Get
                Return ResourceManager.GetString("disco_de_trabajo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fecha_fin() As String
            Get
                Return ResourceManager.GetString("fecha_fin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fecha_inicio() As String
            Get
                Return ResourceManager.GetString("fecha_inicio", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property insert() As String
            Get
                Return ResourceManager.GetString("insert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property numero() As String
            Get
                Return ResourceManager.GetString("numero", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property procesador_de_trabajo() As String
            Get
                Return ResourceManager.GetString("procesador_de_trabajo", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
