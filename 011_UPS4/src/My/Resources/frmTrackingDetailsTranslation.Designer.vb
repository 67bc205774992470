Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class frmTrackingDetailsTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmTrackingDetailsTranslation", GetType(frmTrackingDetailsTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property cmdCancel_Text() As String
            Get
                Return ResourceManager.GetString("cmdCancel_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneeAddressLine1_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneeAddressLine1_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneeAddressLine2_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneeAddressLine2_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneeAddressLine3_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneeAddressLine3_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneeCity_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneeCity_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneeCountry_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneeCountry_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneePostalCode_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneePostalCode_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ConsigneeStateProvince_ColumnName() As String
            Get
                Return ResourceManager.GetString("ConsigneeStateProvince_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Details_City_Caption() As String
            Get
                Return ResourceManager.GetString("Details_City_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Details_CountryCode_Caption() As String
            Get
                Return ResourceManager.GetString("Details_CountryCode_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Details_EventDate_Caption() As String
            Get
                Return ResourceManager.GetString("Details_EventDate_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Details_EventStatusDescription_Caption() As String
            Get
                Return ResourceManager.GetString("Details_EventStatusDescription_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Details_EventTime_Caption() As String
            Get
                Return ResourceManager.GetString("Details_EventTime_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Details_PostalCode_Caption() As String
            Get
                Return ResourceManager.GetString("Details_PostalCode_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmTrackingDetails_Text() As String
            Get
                Return ResourceManager.GetString("frmTrackingDetails_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gcAbsender_Text() As String
            Get
                Return ResourceManager.GetString("gcAbsender_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gcDetails_Text() As String
            Get
                Return ResourceManager.GetString("gcDetails_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gcEmpfänger_Text() As String
            Get
                Return ResourceManager.GetString("gcEmpfänger_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gcPackageData_Text() As String
            Get
                Return ResourceManager.GetString("gcPackageData_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gcPaket_Text() As String
            Get
                Return ResourceManager.GetString("gcPaket_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_DeliveryDate_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_DeliveryDate_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_DeliveryLocation_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_DeliveryLocation_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_DeliverySignedForBy_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_DeliverySignedForBy_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_Reference1_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_Reference1_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_Reference2_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_Reference2_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_TrackingNumber_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_TrackingNumber_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_WasPackageDelivered_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_WasPackageDelivered_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_Weight_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_Weight_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Package_WeightUnitOfMeasure_ColumnName() As String
            Get
                Return ResourceManager.GetString("Package_WeightUnitOfMeasure_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PickUpDate_ColumnName() As String
            Get
                Return ResourceManager.GetString("PickUpDate_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipmentIdentificationNumber_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipmentIdentificationNumber_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipmentServiceDescription_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipmentServiceDescription_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipmentWeight_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipmentWeight_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipmentWeightUnitOfMeasure_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipmentWeightUnitOfMeasure_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperAddressLine1_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperAddressLine1_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperAddressLine2_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperAddressLine2_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperAddressLine3_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperAddressLine3_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperCity_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperCity_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperCountry_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperCountry_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperPostalCode_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperPostalCode_ColumnName", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ShipperStateProvince_ColumnName() As String
            Get
                Return ResourceManager.GetString("ShipperStateProvince_ColumnName", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
