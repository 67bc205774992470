Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class frmPackageEditorTranslation

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmPackageEditorTranslation", GetType(frmPackageEditorTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property chkAdditionalHandling_Text() As String
            Get
                Return ResourceManager.GetString("chkAdditionalHandling_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property cmdCancel_Text() As String
            Get
                Return ResourceManager.GetString("cmdCancel_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property cmdSave_Text() As String
            Get
                Return ResourceManager.GetString("cmdSave_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property grDimensions_Text() As String
            Get
                Return ResourceManager.GetString("grDimensions_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property grWeight_Text() As String
            Get
                Return ResourceManager.GetString("grWeight_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDescription_Text() As String
            Get
                Return ResourceManager.GetString("lblDescription_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDimensionHeight_Text() As String
            Get
                Return ResourceManager.GetString("lblDimensionHeight_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDimensionLength_Text() As String
            Get
                Return ResourceManager.GetString("lblDimensionLength_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDimensionUnit_Text() As String
            Get
                Return ResourceManager.GetString("lblDimensionUnit_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblDimensionWidth_Text() As String
            Get
                Return ResourceManager.GetString("lblDimensionWidth_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblOverSize_Text() As String
            Get
                Return ResourceManager.GetString("lblOverSize_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblPackageType_Text() As String
            Get
                Return ResourceManager.GetString("lblPackageType_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblWeight_Text() As String
            Get
                Return ResourceManager.GetString("lblWeight_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property lblWeightUnit_Text() As String
            Get
                Return ResourceManager.GetString("lblWeightUnit_Text", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PackageEditor_Text() As String
            Get
                Return ResourceManager.GetString("PackageEditor_Text", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
