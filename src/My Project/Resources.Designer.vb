'------------------------------------------------------------------------------
' Strongly typed access to My Project\Resources.resx (written in the style of the generated file).
'------------------------------------------------------------------------------
Option Strict On
Option Explicit On

Namespace My.Resources
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Gym.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Control_de_pago() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Control_de_pago", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Inscripción() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Inscripción", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Instructores() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Instructores", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ventas() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ventas", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property accept() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("accept", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property acceso() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("acceso", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_form_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_form_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_form_magnify() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_form_magnify", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_view_list() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_view_list", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow_switch() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow_switch", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cash() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cash", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clientes1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clientes1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cog_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cog_error", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins_add() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins_add", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coins_delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("coins_delete", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property computer_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("computer_go", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property connect() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("connect", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property control_repeat() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("control_repeat", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cross() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cross", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property date_magnify() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("date_magnify", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property delete1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("delete1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deleteii() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("deleteii", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property disk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("disk", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property diskcancel() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("diskcancel", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door_out() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("door_out", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property editcomp() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("editcomp", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eloadgif() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eloadgif", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property email_attach() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("email_attach", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property filenw() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("filenw", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imagec() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imagec", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property imagerollpng48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("imagerollpng48", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mail", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ndebito() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ndebito", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property preview() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("preview", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer_empty() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer_empty", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property style_edit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("style_edit", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property torniquete1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("torniquete1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
