Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class frmTrackingTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmTrackingTranslation", GetType(frmTrackingTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        
        Friend Shared ReadOnly Property cmdOk_Text() As String
            Get
                Return ResourceManager.GetString("cmdOk_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colBelegnummer_Text() As String
            Get
                Return ResourceManager.GetString("colBelegnummer_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colConsingeeName_Text() As String
            Get
                Return ResourceManager.GetString("colConsingeeName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colDescription_Text() As String
            Get
                Return ResourceManager.GetString("colDescription_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colPackages_Text() As String
            Get
                Return ResourceManager.GetString("colPackages_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colPrice_Text() As String
            Get
                Return ResourceManager.GetString("colPrice_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colSended_Text() As String
            Get
                Return ResourceManager.GetString("colSended_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colShipmentId_Text() As String
            Get
                Return ResourceManager.GetString("colShipmentId_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colTrackingId_Text() As String
            Get
                Return ResourceManager.GetString("colTrackingId_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colUserName_Text() As String
            Get
                Return ResourceManager.GetString("colUserName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colVoided_Text() As String
            Get
                Return ResourceManager.GetString("colVoided_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmTracking_Text() As String
            Get
                Return ResourceManager.GetString("frmTracking_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgLöschen_Caption() As String
            Get
                Return ResourceManager.GetString("MsgLöschen_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgLöschen_Message() As String
            Get
                Return ResourceManager.GetString("MsgLöschen_Message", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tbDelete_Caption() As String
            Get
                Return ResourceManager.GetString("tbDelete_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tbPrint_Caption() As String
            Get
                Return ResourceManager.GetString("tbPrint_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tbShowDetails_Caption() As String
            Get
                Return ResourceManager.GetString("tbShowDetails_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tbVoid_Caption() As String
            Get
                Return ResourceManager.GetString("tbVoid_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property VoidingError_Caption() As String
            Get
                Return ResourceManager.GetString("VoidingError_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property VoidingError_Message() As String
            Get
                Return ResourceManager.GetString("VoidingError_Message", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class AddressControlTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.AddressControlTranslation", GetType(AddressControlTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property lblCompanyOrName_Text() As String
            Get
                Return ResourceManager.GetString("lblCompanyOrName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblContactName_Text() As String
            Get
                Return ResourceManager.GetString("lblContactName_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblCountry_Text() As String
            Get
                Return ResourceManager.GetString("lblCountry_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDepartment_Text() As String
            Get
                Return ResourceManager.GetString("lblDepartment_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblEmail_Text() As String
            Get
                Return ResourceManager.GetString("lblEmail_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFaxNumber_Text() As String
            Get
                Return ResourceManager.GetString("lblFaxNumber_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPhoneNumber_Text() As String
            Get
                Return ResourceManager.GetString("lblPhoneNumber_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblPostalCode_City_Text() As String
            Get
                Return ResourceManager.GetString("lblPostalCode_City_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblRoom_Text() As String
            Get
                Return ResourceManager.GetString("lblRoom_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblStreet_Text() As String
            Get
                Return ResourceManager.GetString("lblStreet_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTaxId_Text() As String
            Get
                Return ResourceManager.GetString("lblTaxId_Text", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class frmEmpfängerTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmEmpfängerTranslation", GetType(frmEmpfängerTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        
        Friend Shared ReadOnly Property cmdOk_Text() As String
            Get
                Return ResourceManager.GetString("cmdOk_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colCity_Caption() As String
            Get
                Return ResourceManager.GetString("colCity_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colCountry_Caption() As String
            Get
                Return ResourceManager.GetString("colCountry_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colCustomerNumber_Caption() As String
            Get
                Return ResourceManager.GetString("colCustomerNumber_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colName1_Caption() As String
            Get
                Return ResourceManager.GetString("colName1_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colName2_Caption() As String
            Get
                Return ResourceManager.GetString("colName2_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colPostalCode_Caption() As String
            Get
                Return ResourceManager.GetString("colPostalCode_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colStreet_Caption() As String
            Get
                Return ResourceManager.GetString("colStreet_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property colTaxId_Caption() As String
            Get
                Return ResourceManager.GetString("colTaxId_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frm_Caption() As String
            Get
                Return ResourceManager.GetString("frm_Caption", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class frmResponseTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmResponseTranslation", GetType(frmResponseTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        
        Friend Shared ReadOnly Property cmdOk_Text() As String
            Get
                Return ResourceManager.GetString("cmdOk_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property cmdPrint_Text() As String
            Get
                Return ResourceManager.GetString("cmdPrint_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmResponse_Text() As String
            Get
                Return ResourceManager.GetString("frmResponse_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gbPrice_Text() As String
            Get
                Return ResourceManager.GetString("gbPrice_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gbPrinting_Text() As String
            Get
                Return ResourceManager.GetString("gbPrinting_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property gbWeight_Text() As String
            Get
                Return ResourceManager.GetString("gbWeight_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblServiceCost_Text() As String
            Get
                Return ResourceManager.GetString("lblServiceCost_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTotalCost_Text() As String
            Get
                Return ResourceManager.GetString("lblTotalCost_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblTransportCost_Text() As String
            Get
                Return ResourceManager.GetString("lblTransportCost_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblWeight_Text() As String
            Get
                Return ResourceManager.GetString("lblWeight_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property package_Text() As String
            Get
                Return ResourceManager.GetString("package_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property TransactionSuccessful_Message() As String
            Get
                Return ResourceManager.GetString("TransactionSuccessful_Message", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class frmMainTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmMainTranslation", GetType(frmMainTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property frmMain_Text() As String
            Get
                Return ResourceManager.GetString("frmMain_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFile_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFile_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileClose_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileClose_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileLabel_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileLabel_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileSettings_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileSettings_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileSettingsDatabase_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileSettingsDatabase_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileSettingsProgram_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileSettingsProgram_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileSettingsUser_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileSettingsUser_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuFileTracking_Caption() As String
            Get
                Return ResourceManager.GetString("mnuFileTracking_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property mnuWindow_Caption() As String
            Get
                Return ResourceManager.GetString("mnuWindow_Caption", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class frmProgrammEinstellungenTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmProgrammEinstellungenTranslation", GetType(frmProgrammEinstellungenTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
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
        
        Friend Shared ReadOnly Property cmdSave_Text() As String
            Get
                Return ResourceManager.GetString("cmdSave_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property frmProgrammeinstellungen_Text() As String
            Get
                Return ResourceManager.GetString("frmProgrammeinstellungen_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblDatenpfad_Text() As String
            Get
                Return ResourceManager.GetString("lblDatenpfad_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblFirmaLic_Text() As String
            Get
                Return ResourceManager.GetString("lblFirmaLic_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblVorgabeFirmenname_Text() As String
            Get
                Return ResourceManager.GetString("lblVorgabeFirmenname_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property lblVorgabePaketbezeichnung_Text() As String
            Get
                Return ResourceManager.GetString("lblVorgabePaketbezeichnung_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property msgCaption() As String
            Get
                Return ResourceManager.GetString("msgCaption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property msgText() As String
            Get
                Return ResourceManager.GetString("msgText", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rgPaymentType_BillThirdPartyShipper_Description() As String
            Get
                Return ResourceManager.GetString("rgPaymentType_BillThirdPartyShipper_Description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rgPaymentType_Prepaid_Description() As String
            Get
                Return ResourceManager.GetString("rgPaymentType_Prepaid_Description", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabFirmaLic_Text() As String
            Get
                Return ResourceManager.GetString("tabFirmaLic_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabPayment_Text() As String
            Get
                Return ResourceManager.GetString("tabPayment_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabPicUp_Text() As String
            Get
                Return ResourceManager.GetString("tabPicUp_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabPrinter_Text() As String
            Get
                Return ResourceManager.GetString("tabPrinter_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabProxy_Text() As String
            Get
                Return ResourceManager.GetString("tabProxy_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabUpsAccount_Text() As String
            Get
                Return ResourceManager.GetString("tabUpsAccount_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tabVorgabe_Text() As String
            Get
                Return ResourceManager.GetString("tabVorgabe_Text", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class frmShipmentTranslation
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UPS4.frmShipmentTranslation", GetType(frmShipmentTranslation).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property frmShipment_Text() As String
            Get
                Return ResourceManager.GetString("frmShipment_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grShipmentReferenceCode1_Text() As String
            Get
                Return ResourceManager.GetString("grShipmentReferenceCode1_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property grShipmentReferenceCode2_Text() As String
            Get
                Return ResourceManager.GetString("grShipmentReferenceCode2_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navAddress_Text() As String
            Get
                Return ResourceManager.GetString("navAddress_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navAddressConsignee_Text() As String
            Get
                Return ResourceManager.GetString("navAddressConsignee_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navAddressShipper_Text() As String
            Get
                Return ResourceManager.GetString("navAddressShipper_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navEmailNotification_Text() As String
            Get
                Return ResourceManager.GetString("navEmailNotification_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navOnCallAir_Text() As String
            Get
                Return ResourceManager.GetString("navOnCallAir_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navPackage_Text() As String
            Get
                Return ResourceManager.GetString("navPackage_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navPackageCOD_Text() As String
            Get
                Return ResourceManager.GetString("navPackageCOD_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navPackages_Text() As String
            Get
                Return ResourceManager.GetString("navPackages_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navPackageService_Text() As String
            Get
                Return ResourceManager.GetString("navPackageService_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navPayment_Text() As String
            Get
                Return ResourceManager.GetString("navPayment_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navServices_Text() As String
            Get
                Return ResourceManager.GetString("navServices_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navShipmentCOD_Text() As String
            Get
                Return ResourceManager.GetString("navShipmentCOD_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property navShipmentReferenceCode_Text() As String
            Get
                Return ResourceManager.GetString("navShipmentReferenceCode_Text", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tbSend_Caption() As String
            Get
                Return ResourceManager.GetString("tbSend_Caption", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property tbXML_Caption() As String
            Get
                Return ResourceManager.GetString("tbXML_Caption", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
