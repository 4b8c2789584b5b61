<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")> _
Friend Class Y_REC
    
    Private Shared resourceMan As Global.System.Resources.ResourceManager
    
    Private Shared resourceCulture As Global.System.Globalization.CultureInfo
    
    Friend Sub New()
        MyBase.New()
    End Sub
    
    '<summary>
    '  Returns the cached ResourceManager instance used by this class.
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ISIS.Y_REC", GetType(Y_REC).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '<summary>
    '  Overrides the current thread's CurrentUICulture property for all
    '  resource lookups using this strongly typed resource class.
    '</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property cmdExit_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("cmdExit.Image", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property cmdHelp_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("cmdHelp.Image", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property cmdOK_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("cmdOK.Image", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property cmdSave_as_Image() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("cmdSave_as.Image", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ToolTip1_TrayLocation() As System.Drawing.Point
        Get
            Dim obj As Object
            obj = ResourceManager.GetObject("ToolTip1.TrayLocation", resourceCulture)
            Return CType(obj, System.Drawing.Point)
        End Get
    End Property
End Class
