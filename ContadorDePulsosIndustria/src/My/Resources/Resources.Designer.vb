Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ContadorDePulsosIndustria.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property abrir_archivo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("abrir_archivo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_rojo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_rojo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property boton_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boton_verde", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cambiar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cambiar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cinco() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cinco", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property cuatro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cuatro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property diez() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diez", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property doce() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("doce", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property dos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("dos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_mensaje_fijo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_mensaje_fijo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_parpadeo_2hz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_parpadeo_2hz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_parpadeo_4hz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_parpadeo_4hz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_parpadeo_8hz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_parpadeo_8hz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_abajo_entrada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_abajo_entrada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_abajo_salida() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_abajo_salida", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_arriba_entrada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_arriba_entrada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_arriba_salida() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_arriba_salida", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_columnas_entran() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_columnas_entran", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_columnas_salen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_columnas_salen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_derecha() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_derecha", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_filas_entran() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_filas_entran", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_filas_salen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_filas_salen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_izquierda() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_izquierda", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_letras_entran() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_letras_entran", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_scroll_letras_salen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_scroll_letras_salen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_viruela_entra() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_viruela_entra", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property efecto_viruela_sale() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("efecto_viruela_sale", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property funcion() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("funcion", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property guardar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("guardar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property mas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property menos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menos", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property nueve() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nueve", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ocho() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ocho", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property once() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("once", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property propiedades() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("propiedades", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property reloj() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("reloj", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property salida() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("salida", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property seis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("seis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property siete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("siete", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property texto() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("texto", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property tres() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tres", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property uno() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uno", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
