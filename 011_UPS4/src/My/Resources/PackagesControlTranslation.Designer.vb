Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class PackagesControlTranslation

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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.PackagesControlTranslation", GetType(PackagesControlTranslation).Assembly)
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

        Friend Shared ReadOnly Property colDescription_Caption() As String
            Get
                Return ResourceManager.GetString("colDescription_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colDimensionHeight_Caption() As String
            Get
                Return ResourceManager.GetString("colDimensionHeight_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colDimensionLength_Caption() As String
            Get
                Return ResourceManager.GetString("colDimensionLength_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colDimensionUnit_Caption() As String
            Get
                Return ResourceManager.GetString("colDimensionUnit_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colDimensionWidth_Caption() As String
            Get
                Return ResourceManager.GetString("colDimensionWidth_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colPackageType_Caption() As String
            Get
                Return ResourceManager.GetString("colPackageType_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colWeight_Caption() As String
            Get
                Return ResourceManager.GetString("colWeight_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property colWeightUnit_Caption() As String
            Get
                Return ResourceManager.GetString("colWeightUnit_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tbPackageAdd_Caption() As String
            Get
                Return ResourceManager.GetString("tbPackageAdd_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tbPackageDelete_Caption() As String
            Get
                Return ResourceManager.GetString("tbPackageDelete_Caption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property tbPackageEdit_Caption() As String
            Get
                Return ResourceManager.GetString("tbPackageEdit_Caption", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
