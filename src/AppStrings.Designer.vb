Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")> _
Friend Class AppStrings

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DrariVia.AppStrings", GetType(AppStrings).Assembly)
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

    Friend Shared ReadOnly Property btnAddRangeTTip() As String
        Get
            Return ResourceManager.GetString("btnAddRangeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnBrowseBalloonFavoriteSpecialTTip() As String
        Get
            Return ResourceManager.GetString("btnBrowseBalloonFavoriteSpecialTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnBrowseBalloonFavoriteTTip() As String
        Get
            Return ResourceManager.GetString("btnBrowseBalloonFavoriteTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnCancelTTip() As String
        Get
            Return ResourceManager.GetString("btnCancelTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnChangeTTip() As String
        Get
            Return ResourceManager.GetString("btnChangeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnCheckLicenseTTip() As String
        Get
            Return ResourceManager.GetString("btnCheckLicenseTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnClose() As String
        Get
            Return ResourceManager.GetString("btnClose", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnExportTTip() As String
        Get
            Return ResourceManager.GetString("btnExportTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnFinishedTTip() As String
        Get
            Return ResourceManager.GetString("btnFinishedTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnInsertTTip() As String
        Get
            Return ResourceManager.GetString("btnInsertTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnLoadTTip() As String
        Get
            Return ResourceManager.GetString("btnLoadTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnNextTTip() As String
        Get
            Return ResourceManager.GetString("btnNextTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnPreviousTTip() As String
        Get
            Return ResourceManager.GetString("btnPreviousTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnPreviousTTip1() As String
        Get
            Return ResourceManager.GetString("btnPreviousTTip1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property btnRemoveRangeTTip() As String
        Get
            Return ResourceManager.GetString("btnRemoveRangeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboAngularUnitsTTip() As String
        Get
            Return ResourceManager.GetString("cboAngularUnitsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboAQLTTip() As String
        Get
            Return ResourceManager.GetString("cboAQLTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboBalloonFitTTip() As String
        Get
            Return ResourceManager.GetString("cboBalloonFitTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboBalloonShapeTTip() As String
        Get
            Return ResourceManager.GetString("cboBalloonShapeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboDefaultClassTTip() As String
        Get
            Return ResourceManager.GetString("cboDefaultClassTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboDefaultSortTTip() As String
        Get
            Return ResourceManager.GetString("cboDefaultSortTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboExportTemplatesTTip() As String
        Get
            Return ResourceManager.GetString("cboExportTemplatesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboInspectLevelTTip() As String
        Get
            Return ResourceManager.GetString("cboInspectLevelTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboInspectTypeTTip() As String
        Get
            Return ResourceManager.GetString("cboInspectTypeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboLinearFormatTTip() As String
        Get
            Return ResourceManager.GetString("cboLinearFormatTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboLinearUnitsTTip() As String
        Get
            Return ResourceManager.GetString("cboLinearUnitsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboPortNumberTTip() As String
        Get
            Return ResourceManager.GetString("cboPortNumberTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboReceiveTimeoutTTip() As String
        Get
            Return ResourceManager.GetString("cboReceiveTimeoutTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboSendTimeoutTTip() As String
        Get
            Return ResourceManager.GetString("cboSendTimeoutTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboSpecifiedDrawingLayerTTip() As String
        Get
            Return ResourceManager.GetString("cboSpecifiedDrawingLayerTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cboVendorTTip() As String
        Get
            Return ResourceManager.GetString("cboVendorTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckAttachToCharacteristicTTip() As String
        Get
            Return ResourceManager.GetString("ckAttachToCharacteristicTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckAutoBalloonTTip() As String
        Get
            Return ResourceManager.GetString("ckAutoBalloonTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonBlockSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonBlockSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonDimsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonDimsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonGtolsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonGtolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonHoleCalloutsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonHoleCalloutsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonMleaderNotesTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonMleaderNotesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonNotesTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonNotesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonProxyEntitiesTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonProxyEntitiesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonSFSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonSFSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonSurfaceFinishSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonSurfaceFinishSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckBalloonWeldSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckBalloonWeldSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckCloseTemplateTTip() As String
        Get
            Return ResourceManager.GetString("ckCloseTemplateTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckCreateEachInstanceTTip() As String
        Get
            Return ResourceManager.GetString("ckCreateEachInstanceTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractBlockSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractBlockSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractCustomSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractCustomSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractDimsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractDimsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractGtolsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractGtolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractHoleCalloutsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractHoleCalloutsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractMleaderNotesTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractMleaderNotesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractNotesTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractNotesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractProxyEntitiesTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractProxyEntitiesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractSFTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractSFTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractSurfaceFinishSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractSurfaceFinishSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckExtractWeldSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("ckExtractWeldSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckIgnoreUserAddedTextTTip() As String
        Get
            Return ResourceManager.GetString("ckIgnoreUserAddedTextTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckIncludeBasicDimsTTip() As String
        Get
            Return ResourceManager.GetString("ckIncludeBasicDimsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckIncludeLeaderTTip() As String
        Get
            Return ResourceManager.GetString("ckIncludeLeaderTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckIncludeRODimsTTip() As String
        Get
            Return ResourceManager.GetString("ckIncludeRODimsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckIncludeSheetFormatNotesTTip() As String
        Get
            Return ResourceManager.GetString("ckIncludeSheetFormatNotesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckInspectionDimsOnlyTTip() As String
        Get
            Return ResourceManager.GetString("ckInspectionDimsOnlyTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckRemoveTrailingZerosTTip() As String
        Get
            Return ResourceManager.GetString("ckRemoveTrailingZerosTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckRotateBalloonTTip() As String
        Get
            Return ResourceManager.GetString("ckRotateBalloonTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckSplitchamfersTTip() As String
        Get
            Return ResourceManager.GetString("ckSplitchamfersTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckSplitHoleCalloutsTTip() As String
        Get
            Return ResourceManager.GetString("ckSplitHoleCalloutsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckSplitNotesTTip() As String
        Get
            Return ResourceManager.GetString("ckSplitNotesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckUseDualDimValueTTip() As String
        Get
            Return ResourceManager.GetString("ckUseDualDimValueTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckUseNodeLockedAsBackupTTip() As String
        Get
            Return ResourceManager.GetString("ckUseNodeLockedAsBackupTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ckUseOverriddenValueTTip() As String
        Get
            Return ResourceManager.GetString("ckUseOverriddenValueTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdAbout() As String
        Get
            Return ResourceManager.GetString("cmdAbout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdCreateSheet() As String
        Get
            Return ResourceManager.GetString("cmdCreateSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdHelp() As String
        Get
            Return ResourceManager.GetString("cmdHelp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdInspectionMethods() As String
        Get
            Return ResourceManager.GetString("cmdInspectionMethods", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdLicensing() As String
        Get
            Return ResourceManager.GetString("cmdLicensing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdNewInspectionProject() As String
        Get
            Return ResourceManager.GetString("cmdNewInspectionProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdProcesses() As String
        Get
            Return ResourceManager.GetString("cmdProcesses", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdRefreshProject() As String
        Get
            Return ResourceManager.GetString("cmdRefreshProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdRemoveBalloons() As String
        Get
            Return ResourceManager.GetString("cmdRemoveBalloons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdRemoveTags() As String
        Get
            Return ResourceManager.GetString("cmdRemoveTags", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdSelectBalloons() As String
        Get
            Return ResourceManager.GetString("cmdSelectBalloons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdTemplateEditor() As String
        Get
            Return ResourceManager.GetString("cmdTemplateEditor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property cmdVendors() As String
        Get
            Return ResourceManager.GetString("cmdVendors", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property colSpecification() As String
        Get
            Return ResourceManager.GetString("colSpecification", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property commandBarName() As String
        Get
            Return ResourceManager.GetString("commandBarName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property dgvAttributesTTip() As String
        Get
            Return ResourceManager.GetString("dgvAttributesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property dgvExportTemplatesTTip() As String
        Get
            Return ResourceManager.GetString("dgvExportTemplatesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property dgvPrecisionTTip() As String
        Get
            Return ResourceManager.GetString("dgvPrecisionTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property dgvRangesTTip() As String
        Get
            Return ResourceManager.GetString("dgvRangesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property dgvVendorsTTip() As String
        Get
            Return ResourceManager.GetString("dgvVendorsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lblColumnsTTip() As String
        Get
            Return ResourceManager.GetString("lblColumnsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lblRowsTTip() As String
        Get
            Return ResourceManager.GetString("lblRowsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lstBoxBlockAttributesTTip() As String
        Get
            Return ResourceManager.GetString("lstBoxBlockAttributesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lstBoxBlocksTTip() As String
        Get
            Return ResourceManager.GetString("lstBoxBlocksTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lstBoxHoleCalloutsTTip() As String
        Get
            Return ResourceManager.GetString("lstBoxHoleCalloutsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lstBoxSurfaceFinishesTTip() As String
        Get
            Return ResourceManager.GetString("lstBoxSurfaceFinishesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property lstBoxWeldSymbolsTTip() As String
        Get
            Return ResourceManager.GetString("lstBoxWeldSymbolsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAbout() As String
        Get
            Return ResourceManager.GetString("msgAbout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAboutDrariVia() As String
        Get
            Return ResourceManager.GetString("msgAboutDrariVia", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAddOrOverwriteBOMTable() As String
        Get
            Return ResourceManager.GetString("msgAddOrOverwriteBOMTable", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAnnotation() As String
        Get
            Return ResourceManager.GetString("msgAnnotation", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAreYouSureToDelete() As String
        Get
            Return ResourceManager.GetString("msgAreYouSureToDelete", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAreYouSureToReload() As String
        Get
            Return ResourceManager.GetString("msgAreYouSureToReload", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAskToCloseTemplate() As String
        Get
            Return ResourceManager.GetString("msgAskToCloseTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgAskToProvideNodeLockedKey() As String
        Get
            Return ResourceManager.GetString("msgAskToProvideNodeLockedKey", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgBalloon() As String
        Get
            Return ResourceManager.GetString("msgBalloon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgBallooning() As String
        Get
            Return ResourceManager.GetString("msgBallooning", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgBallooningDocument() As String
        Get
            Return ResourceManager.GetString("msgBallooningDocument", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgBalloonNotFound() As String
        Get
            Return ResourceManager.GetString("msgBalloonNotFound", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgClearExistingProject() As String
        Get
            Return ResourceManager.GetString("msgClearExistingProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgConfirmUndo() As String
        Get
            Return ResourceManager.GetString("msgConfirmUndo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgCreateNewProject() As String
        Get
            Return ResourceManager.GetString("msgCreateNewProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgCreatingSheet() As String
        Get
            Return ResourceManager.GetString("msgCreatingSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgCreatingXML() As String
        Get
            Return ResourceManager.GetString("msgCreatingXML", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgCSVFilesOnly() As String
        Get
            Return ResourceManager.GetString("msgCSVFilesOnly", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgDanglingAnnotation() As String
        Get
            Return ResourceManager.GetString("msgDanglingAnnotation", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgDoYouWantToSave() As String
        Get
            Return ResourceManager.GetString("msgDoYouWantToSave", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgDoYouWantToSave1() As String
        Get
            Return ResourceManager.GetString("msgDoYouWantToSave1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgEmptyValidNotAllowed() As String
        Get
            Return ResourceManager.GetString("msgEmptyValidNotAllowed", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgError() As String
        Get
            Return ResourceManager.GetString("msgError", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgError1() As String
        Get
            Return ResourceManager.GetString("msgError1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgErrorBallooning() As String
        Get
            Return ResourceManager.GetString("msgErrorBallooning", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgErrorExporting() As String
        Get
            Return ResourceManager.GetString("msgErrorExporting", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgErrorProcessingCharacteristic() As String
        Get
            Return ResourceManager.GetString("msgErrorProcessingCharacteristic", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgExcelNoStart() As String
        Get
            Return ResourceManager.GetString("msgExcelNoStart", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgExporting() As String
        Get
            Return ResourceManager.GetString("msgExporting", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFailedToActivate() As String
        Get
            Return ResourceManager.GetString("msgFailedToActivate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFailedToComplete() As String
        Get
            Return ResourceManager.GetString("msgFailedToComplete", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFailedToInsert() As String
        Get
            Return ResourceManager.GetString("msgFailedToInsert", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFailedToLoadTemplate() As String
        Get
            Return ResourceManager.GetString("msgFailedToLoadTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFailedToOpenFile() As String
        Get
            Return ResourceManager.GetString("msgFailedToOpenFile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFailedToReleaseLicense() As String
        Get
            Return ResourceManager.GetString("msgFailedToReleaseLicense", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFileMismatch() As String
        Get
            Return ResourceManager.GetString("msgFileMismatch", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgFileNotFound() As String
        Get
            Return ResourceManager.GetString("msgFileNotFound", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgImportVendors() As String
        Get
            Return ResourceManager.GetString("msgImportVendors", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInitFailure() As String
        Get
            Return ResourceManager.GetString("msgInitFailure", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInspectionMethods() As String
        Get
            Return ResourceManager.GetString("msgInspectionMethods", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInvalidArgument() As String
        Get
            Return ResourceManager.GetString("msgInvalidArgument", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInvalidArgumentNumber() As String
        Get
            Return ResourceManager.GetString("msgInvalidArgumentNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInvalidInsertion() As String
        Get
            Return ResourceManager.GetString("msgInvalidInsertion", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgInvalidLicense() As String
        Get
            Return ResourceManager.GetString("msgInvalidLicense", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLicenseCommunicationError() As String
        Get
            Return ResourceManager.GetString("msgLicenseCommunicationError", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLicenseFailureWithServer() As String
        Get
            Return ResourceManager.GetString("msgLicenseFailureWithServer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLicensesAlreadyUsed() As String
        Get
            Return ResourceManager.GetString("msgLicensesAlreadyUsed", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLicenseSuccess() As String
        Get
            Return ResourceManager.GetString("msgLicenseSuccess", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLicensingInfo() As String
        Get
            Return ResourceManager.GetString("msgLicensingInfo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLinkToProperty() As String
        Get
            Return ResourceManager.GetString("msgLinkToProperty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLoadControlFailure() As String
        Get
            Return ResourceManager.GetString("msgLoadControlFailure", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgLockedLayerExists() As String
        Get
            Return ResourceManager.GetString("msgLockedLayerExists", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgMissingSheet() As String
        Get
            Return ResourceManager.GetString("msgMissingSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgMissingTemplate() As String
        Get
            Return ResourceManager.GetString("msgMissingTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgMissingView() As String
        Get
            Return ResourceManager.GetString("msgMissingView", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgMustBeNumeric() As String
        Get
            Return ResourceManager.GetString("msgMustBeNumeric", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgMustSelectAsGroup() As String
        Get
            Return ResourceManager.GetString("msgMustSelectAsGroup", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNewNote() As String
        Get
            Return ResourceManager.GetString("msgNewNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNoActiveTemplate() As String
        Get
            Return ResourceManager.GetString("msgNoActiveTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNoCharacteristicsFound() As String
        Get
            Return ResourceManager.GetString("msgNoCharacteristicsFound", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNoExtraction() As String
        Get
            Return ResourceManager.GetString("msgNoExtraction", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNoInspectionBalloonsFound() As String
        Get
            Return ResourceManager.GetString("msgNoInspectionBalloonsFound", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNoRowSelected() As String
        Get
            Return ResourceManager.GetString("msgNoRowSelected", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNoteExplosionFailed() As String
        Get
            Return ResourceManager.GetString("msgNoteExplosionFailed", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgNullValuePassedIn() As String
        Get
            Return ResourceManager.GetString("msgNullValuePassedIn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgOnlyOneRowSelectedAllowed() As String
        Get
            Return ResourceManager.GetString("msgOnlyOneRowSelectedAllowed", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgOperationAborted() As String
        Get
            Return ResourceManager.GetString("msgOperationAborted", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgOutOfSync() As String
        Get
            Return ResourceManager.GetString("msgOutOfSync", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgProcesses() As String
        Get
            Return ResourceManager.GetString("msgProcesses", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgReadOnlyTemplate() As String
        Get
            Return ResourceManager.GetString("msgReadOnlyTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgReloadData() As String
        Get
            Return ResourceManager.GetString("msgReloadData", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgRunBalloonCommand() As String
        Get
            Return ResourceManager.GetString("msgRunBalloonCommand", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgSaveBOMUpdates() As String
        Get
            Return ResourceManager.GetString("msgSaveBOMUpdates", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgSaveTemplate() As String
        Get
            Return ResourceManager.GetString("msgSaveTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgSelectItemToInsert() As String
        Get
            Return ResourceManager.GetString("msgSelectItemToInsert", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgSelectTemplate() As String
        Get
            Return ResourceManager.GetString("msgSelectTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgSynchronizationNeeded() As String
        Get
            Return ResourceManager.GetString("msgSynchronizationNeeded", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgTemplateEditor() As String
        Get
            Return ResourceManager.GetString("msgTemplateEditor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUnsupportedFileType() As String
        Get
            Return ResourceManager.GetString("msgUnsupportedFileType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUnsupportedVersion() As String
        Get
            Return ResourceManager.GetString("msgUnsupportedVersion", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUpdateRequired() As String
        Get
            Return ResourceManager.GetString("msgUpdateRequired", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUpdateSortOrder() As String
        Get
            Return ResourceManager.GetString("msgUpdateSortOrder", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUploadFailed() As String
        Get
            Return ResourceManager.GetString("msgUploadFailed", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUploadingToNetInspect() As String
        Get
            Return ResourceManager.GetString("msgUploadingToNetInspect", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgUploadingToNetInspectComplete() As String
        Get
            Return ResourceManager.GetString("msgUploadingToNetInspectComplete", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgVendorInfo() As String
        Get
            Return ResourceManager.GetString("msgVendorInfo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgXOffset() As String
        Get
            Return ResourceManager.GetString("msgXOffset", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property msgYOffset() As String
        Get
            Return ResourceManager.GetString("msgYOffset", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property numUpDownStartingValTTip() As String
        Get
            Return ResourceManager.GetString("numUpDownStartingValTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optBOMTagTTip() As String
        Get
            Return ResourceManager.GetString("optBOMTagTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optChararesteristicVariableTTip() As String
        Get
            Return ResourceManager.GetString("optChararesteristicVariableTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optCustomDrwPropTTip() As String
        Get
            Return ResourceManager.GetString("optCustomDrwPropTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optCustomModelPropTTip() As String
        Get
            Return ResourceManager.GetString("optCustomModelPropTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optInspectionVariableTTip() As String
        Get
            Return ResourceManager.GetString("optInspectionVariableTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optParameterGroupTTip() As String
        Get
            Return ResourceManager.GetString("optParameterGroupTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property optParameterTTip() As String
        Get
            Return ResourceManager.GetString("optParameterTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoActiveLayerTTip() As String
        Get
            Return ResourceManager.GetString("rdoActiveLayerTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoAllRowsTTip() As String
        Get
            Return ResourceManager.GetString("rdoAllRowsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoNoRowsTTip() As String
        Get
            Return ResourceManager.GetString("rdoNoRowsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoSpecifiedLayerTTip() As String
        Get
            Return ResourceManager.GetString("rdoSpecifiedLayerTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoTolByDrawingTTip() As String
        Get
            Return ResourceManager.GetString("rdoTolByDrawingTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoTolByPrecisionTTip() As String
        Get
            Return ResourceManager.GetString("rdoTolByPrecisionTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property rdoTolByRangeTTip() As String
        Get
            Return ResourceManager.GetString("rdoTolByRangeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabAttributesTTip() As String
        Get
            Return ResourceManager.GetString("tabAttributesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabBallooningTTip() As String
        Get
            Return ResourceManager.GetString("tabBallooningTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabExportTemplatesTTip() As String
        Get
            Return ResourceManager.GetString("tabExportTemplatesTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabInspectionSheetTTip() As String
        Get
            Return ResourceManager.GetString("tabInspectionSheetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tabVendorsTTip() As String
        Get
            Return ResourceManager.GetString("tabVendorsTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property test() As String
        Get
            Return ResourceManager.GetString("test", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipAbout() As String
        Get
            Return ResourceManager.GetString("toolTipAbout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipAutoExplode() As String
        Get
            Return ResourceManager.GetString("toolTipAutoExplode", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipBalloonDocument() As String
        Get
            Return ResourceManager.GetString("toolTipBalloonDocument", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipCollapse() As String
        Get
            Return ResourceManager.GetString("toolTipCollapse", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipCombineRows() As String
        Get
            Return ResourceManager.GetString("toolTipCombineRows", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipCopyText() As String
        Get
            Return ResourceManager.GetString("toolTipCopyText", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tooltipCreateNote() As String
        Get
            Return ResourceManager.GetString("tooltipCreateNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipCreateOrModifyProject() As String
        Get
            Return ResourceManager.GetString("toolTipCreateOrModifyProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipDeleteAllRows() As String
        Get
            Return ResourceManager.GetString("toolTipDeleteAllRows", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipDeleteRow() As String
        Get
            Return ResourceManager.GetString("toolTipDeleteRow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipExpand() As String
        Get
            Return ResourceManager.GetString("toolTipExpand", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipExportExcel() As String
        Get
            Return ResourceManager.GetString("toolTipExportExcel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipExportNetInspect() As String
        Get
            Return ResourceManager.GetString("toolTipExportNetInspect", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tooltipExtractAgain() As String
        Get
            Return ResourceManager.GetString("tooltipExtractAgain", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipHelp() As String
        Get
            Return ResourceManager.GetString("toolTipHelp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tooltipLicense() As String
        Get
            Return ResourceManager.GetString("tooltipLicense", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipLoadBOMOriginal() As String
        Get
            Return ResourceManager.GetString("toolTipLoadBOMOriginal", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipModifyProject() As String
        Get
            Return ResourceManager.GetString("toolTipModifyProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipMoveRowDown() As String
        Get
            Return ResourceManager.GetString("toolTipMoveRowDown", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipMoveRowUp() As String
        Get
            Return ResourceManager.GetString("toolTipMoveRowUp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tooltipNewProject() As String
        Get
            Return ResourceManager.GetString("tooltipNewProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipOpenProject() As String
        Get
            Return ResourceManager.GetString("toolTipOpenProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tooltipOptions() As String
        Get
            Return ResourceManager.GetString("tooltipOptions", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property toolTipSaveProject() As String
        Get
            Return ResourceManager.GetString("toolTipSaveProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property tooltipTemplateEditor() As String
        Get
            Return ResourceManager.GetString("tooltipTemplateEditor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttAbout() As String
        Get
            Return ResourceManager.GetString("ttAbout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttCreateSheet() As String
        Get
            Return ResourceManager.GetString("ttCreateSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttHelp() As String
        Get
            Return ResourceManager.GetString("ttHelp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttInspectionMethods() As String
        Get
            Return ResourceManager.GetString("ttInspectionMethods", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttLicensing() As String
        Get
            Return ResourceManager.GetString("ttLicensing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttProcesses() As String
        Get
            Return ResourceManager.GetString("ttProcesses", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttRemoveInspectionBalloons() As String
        Get
            Return ResourceManager.GetString("ttRemoveInspectionBalloons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttRemoveTags() As String
        Get
            Return ResourceManager.GetString("ttRemoveTags", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttSelectInspectionBalloons() As String
        Get
            Return ResourceManager.GetString("ttSelectInspectionBalloons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttSelectTags() As String
        Get
            Return ResourceManager.GetString("ttSelectTags", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttTemplateEditor() As String
        Get
            Return ResourceManager.GetString("ttTemplateEditor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ttVendors() As String
        Get
            Return ResourceManager.GetString("ttVendors", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAbout() As String
        Get
            Return ResourceManager.GetString("txtAbout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAccept() As String
        Get
            Return ResourceManager.GetString("txtAccept", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAcceptAll() As String
        Get
            Return ResourceManager.GetString("txtAcceptAll", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAcceptNo() As String
        Get
            Return ResourceManager.GetString("txtAcceptNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAcceptShort() As String
        Get
            Return ResourceManager.GetString("txtAcceptShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtActive() As String
        Get
            Return ResourceManager.GetString("txtActive", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtActiveDocUnits() As String
        Get
            Return ResourceManager.GetString("txtActiveDocUnits", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtActiveLayer() As String
        Get
            Return ResourceManager.GetString("txtActiveLayer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtActiveTemplate() As String
        Get
            Return ResourceManager.GetString("txtActiveTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAdd() As String
        Get
            Return ResourceManager.GetString("txtAdd", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAddColumn() As String
        Get
            Return ResourceManager.GetString("txtAddColumn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAddRow() As String
        Get
            Return ResourceManager.GetString("txtAddRow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAll() As String
        Get
            Return ResourceManager.GetString("txtAll", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAllRows() As String
        Get
            Return ResourceManager.GetString("txtAllRows", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAngular() As String
        Get
            Return ResourceManager.GetString("txtAngular", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAngularDims() As String
        Get
            Return ResourceManager.GetString("txtAngularDims", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAngularity() As String
        Get
            Return ResourceManager.GetString("txtAngularity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAQL() As String
        Get
            Return ResourceManager.GetString("txtAQL", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtArrowSide() As String
        Get
            Return ResourceManager.GetString("txtArrowSide", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAttachBalloon() As String
        Get
            Return ResourceManager.GetString("txtAttachBalloon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAttributePrefix() As String
        Get
            Return ResourceManager.GetString("txtAttributePrefix", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtAutoBalloon() As String
        Get
            Return ResourceManager.GetString("txtAutoBalloon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBalloonFavoriteSpecialTTip() As String
        Get
            Return ResourceManager.GetString("txtBalloonFavoriteSpecialTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBalloonFavoriteTTip() As String
        Get
            Return ResourceManager.GetString("txtBalloonFavoriteTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBallooningSettings() As String
        Get
            Return ResourceManager.GetString("txtBallooningSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBalloonNumber() As String
        Get
            Return ResourceManager.GetString("txtBalloonNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBalloonOnDrawing() As String
        Get
            Return ResourceManager.GetString("txtBalloonOnDrawing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBalloonPrefixSpecialTTip() As String
        Get
            Return ResourceManager.GetString("txtBalloonPrefixSpecialTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBalloonPrefixTTip() As String
        Get
            Return ResourceManager.GetString("txtBalloonPrefixTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBasic() As String
        Get
            Return ResourceManager.GetString("txtBasic", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBasicDims() As String
        Get
            Return ResourceManager.GetString("txtBasicDims", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBlockSymbolMapping() As String
        Get
            Return ResourceManager.GetString("txtBlockSymbolMapping", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBlockSymbols() As String
        Get
            Return ResourceManager.GetString("txtBlockSymbols", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBOM() As String
        Get
            Return ResourceManager.GetString("txtBOM", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBOMData() As String
        Get
            Return ResourceManager.GetString("txtBOMData", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBOMTag() As String
        Get
            Return ResourceManager.GetString("txtBOMTag", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBox() As String
        Get
            Return ResourceManager.GetString("txtBox", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtBrowse() As String
        Get
            Return ResourceManager.GetString("txtBrowse", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtByDocDefaults() As String
        Get
            Return ResourceManager.GetString("txtByDocDefaults", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtByPrecision() As String
        Get
            Return ResourceManager.GetString("txtByPrecision", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtByRange() As String
        Get
            Return ResourceManager.GetString("txtByRange", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCalloutCriteriaTTip() As String
        Get
            Return ResourceManager.GetString("txtCalloutCriteriaTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCancel() As String
        Get
            Return ResourceManager.GetString("txtCancel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCaption() As String
        Get
            Return ResourceManager.GetString("txtCaption", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCaptures() As String
        Get
            Return ResourceManager.GetString("txtCaptures", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCentimeters() As String
        Get
            Return ResourceManager.GetString("txtCentimeters", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtChange() As String
        Get
            Return ResourceManager.GetString("txtChange", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCharacteristicInfo() As String
        Get
            Return ResourceManager.GetString("txtCharacteristicInfo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCharacteristics() As String
        Get
            Return ResourceManager.GetString("txtCharacteristics", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCharacteristicTree() As String
        Get
            Return ResourceManager.GetString("txtCharacteristicTree", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCharNo() As String
        Get
            Return ResourceManager.GetString("txtCharNo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCheckLicense() As String
        Get
            Return ResourceManager.GetString("txtCheckLicense", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCircle() As String
        Get
            Return ResourceManager.GetString("txtCircle", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCircular() As String
        Get
            Return ResourceManager.GetString("txtCircular", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCircularity() As String
        Get
            Return ResourceManager.GetString("txtCircularity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtClassification() As String
        Get
            Return ResourceManager.GetString("txtClassification", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtClockwise() As String
        Get
            Return ResourceManager.GetString("txtClockwise", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCloseProject() As String
        Get
            Return ResourceManager.GetString("txtCloseProject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCloseTemplate() As String
        Get
            Return ResourceManager.GetString("txtCloseTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtColumns1to26() As String
        Get
            Return ResourceManager.GetString("txtColumns1to26", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtComments() As String
        Get
            Return ResourceManager.GetString("txtComments", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCompany() As String
        Get
            Return ResourceManager.GetString("txtCompany", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtConcentricity() As String
        Get
            Return ResourceManager.GetString("txtConcentricity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtConfiguration() As String
        Get
            Return ResourceManager.GetString("txtConfiguration", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCopy() As String
        Get
            Return ResourceManager.GetString("txtCopy", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCounterClockwise() As String
        Get
            Return ResourceManager.GetString("txtCounterClockwise", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCreatedBy() As String
        Get
            Return ResourceManager.GetString("txtCreatedBy", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCreateForEachInstance() As String
        Get
            Return ResourceManager.GetString("txtCreateForEachInstance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCreateSheet() As String
        Get
            Return ResourceManager.GetString("txtCreateSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCriteria() As String
        Get
            Return ResourceManager.GetString("txtCriteria", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCritical() As String
        Get
            Return ResourceManager.GetString("txtCritical", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCurrentNote() As String
        Get
            Return ResourceManager.GetString("txtCurrentNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCurrentNoteTTip() As String
        Get
            Return ResourceManager.GetString("txtCurrentNoteTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCustom() As String
        Get
            Return ResourceManager.GetString("txtCustom", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCustom1() As String
        Get
            Return ResourceManager.GetString("txtCustom1", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCustom2() As String
        Get
            Return ResourceManager.GetString("txtCustom2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCustom3() As String
        Get
            Return ResourceManager.GetString("txtCustom3", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCustom4() As String
        Get
            Return ResourceManager.GetString("txtCustom4", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCustomSymbols() As String
        Get
            Return ResourceManager.GetString("txtCustomSymbols", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCut() As String
        Get
            Return ResourceManager.GetString("txtCut", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCutoff() As String
        Get
            Return ResourceManager.GetString("txtCutoff", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCutSelectedCharacteristics() As String
        Get
            Return ResourceManager.GetString("txtCutSelectedCharacteristics", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtCylindricity() As String
        Get
            Return ResourceManager.GetString("txtCylindricity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDateCreated() As String
        Get
            Return ResourceManager.GetString("txtDateCreated", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDefaultClassification() As String
        Get
            Return ResourceManager.GetString("txtDefaultClassification", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDefaultTolerances() As String
        Get
            Return ResourceManager.GetString("txtDefaultTolerances", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDegMinSec() As String
        Get
            Return ResourceManager.GetString("txtDegMinSec", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDegrees() As String
        Get
            Return ResourceManager.GetString("txtDegrees", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDelete() As String
        Get
            Return ResourceManager.GetString("txtDelete", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDeleteColumn() As String
        Get
            Return ResourceManager.GetString("txtDeleteColumn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDeleteRow() As String
        Get
            Return ResourceManager.GetString("txtDeleteRow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDensity() As String
        Get
            Return ResourceManager.GetString("txtDensity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDeselectForExport() As String
        Get
            Return ResourceManager.GetString("txtDeselectForExport", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDiameter() As String
        Get
            Return ResourceManager.GetString("txtDiameter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDiamond() As String
        Get
            Return ResourceManager.GetString("txtDiamond", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDimBalloonPosition() As String
        Get
            Return ResourceManager.GetString("txtDimBalloonPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDimension() As String
        Get
            Return ResourceManager.GetString("txtDimension", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDimensions() As String
        Get
            Return ResourceManager.GetString("txtDimensions", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDimXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtDimXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDimYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtDimYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocName() As String
        Get
            Return ResourceManager.GetString("txtDocName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocNumber() As String
        Get
            Return ResourceManager.GetString("txtDocNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocRevision() As String
        Get
            Return ResourceManager.GetString("txtDocRevision", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocument() As String
        Get
            Return ResourceManager.GetString("txtDocument", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocumentName() As String
        Get
            Return ResourceManager.GetString("txtDocumentName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocumentNumber() As String
        Get
            Return ResourceManager.GetString("txtDocumentNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocumentReadOnly() As String
        Get
            Return ResourceManager.GetString("txtDocumentReadOnly", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDocumentRevision() As String
        Get
            Return ResourceManager.GetString("txtDocumentRevision", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDrawing() As String
        Get
            Return ResourceManager.GetString("txtDrawing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDrawingDefaults() As String
        Get
            Return ResourceManager.GetString("txtDrawingDefaults", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDrawingLayer() As String
        Get
            Return ResourceManager.GetString("txtDrawingLayer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDrawingProperty() As String
        Get
            Return ResourceManager.GetString("txtDrawingProperty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDrawingSheet() As String
        Get
            Return ResourceManager.GetString("txtDrawingSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDrawingView() As String
        Get
            Return ResourceManager.GetString("txtDrawingView", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDwgFileName() As String
        Get
            Return ResourceManager.GetString("txtDwgFileName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtDwgPath() As String
        Get
            Return ResourceManager.GetString("txtDwgPath", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtEditInspectionMethods() As String
        Get
            Return ResourceManager.GetString("txtEditInspectionMethods", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtEntireNote() As String
        Get
            Return ResourceManager.GetString("txtEntireNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExit() As String
        Get
            Return ResourceManager.GetString("txtExit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExplodedNote() As String
        Get
            Return ResourceManager.GetString("txtExplodedNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExplodedNotes() As String
        Get
            Return ResourceManager.GetString("txtExplodedNotes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExplodeNote() As String
        Get
            Return ResourceManager.GetString("txtExplodeNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExport() As String
        Get
            Return ResourceManager.GetString("txtExport", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExportingSettings() As String
        Get
            Return ResourceManager.GetString("txtExportingSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExportName() As String
        Get
            Return ResourceManager.GetString("txtExportName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExportSheet() As String
        Get
            Return ResourceManager.GetString("txtExportSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExportTemplate() As String
        Get
            Return ResourceManager.GetString("txtExportTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExportValue() As String
        Get
            Return ResourceManager.GetString("txtExportValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExtractFromDrawing() As String
        Get
            Return ResourceManager.GetString("txtExtractFromDrawing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExtractionCriteria() As String
        Get
            Return ResourceManager.GetString("txtExtractionCriteria", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtExtractionSettings() As String
        Get
            Return ResourceManager.GetString("txtExtractionSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFeet() As String
        Get
            Return ResourceManager.GetString("txtFeet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFile() As String
        Get
            Return ResourceManager.GetString("txtFile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFinished() As String
        Get
            Return ResourceManager.GetString("txtFinished", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFirstRequirement() As String
        Get
            Return ResourceManager.GetString("txtFirstRequirement", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFit() As String
        Get
            Return ResourceManager.GetString("txtFit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFive() As String
        Get
            Return ResourceManager.GetString("txtFive", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFlagPentagon() As String
        Get
            Return ResourceManager.GetString("txtFlagPentagon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFlagTriangle() As String
        Get
            Return ResourceManager.GetString("txtFlagTriangle", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFlatness() As String
        Get
            Return ResourceManager.GetString("txtFlatness", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFloatingLicense() As String
        Get
            Return ResourceManager.GetString("txtFloatingLicense", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtForm() As String
        Get
            Return ResourceManager.GetString("txtForm", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFormat() As String
        Get
            Return ResourceManager.GetString("txtFormat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtFour() As String
        Get
            Return ResourceManager.GetString("txtFour", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGDTs() As String
        Get
            Return ResourceManager.GetString("txtGDTs", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGeneral() As String
        Get
            Return ResourceManager.GetString("txtGeneral", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGeneralSettings() As String
        Get
            Return ResourceManager.GetString("txtGeneralSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGeneratePDF() As String
        Get
            Return ResourceManager.GetString("txtGeneratePDF", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGradians() As String
        Get
            Return ResourceManager.GetString("txtGradians", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGrid() As String
        Get
            Return ResourceManager.GetString("txtGrid", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGridLocation() As String
        Get
            Return ResourceManager.GetString("txtGridLocation", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGroupLevels() As String
        Get
            Return ResourceManager.GetString("txtGroupLevels", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGTOL() As String
        Get
            Return ResourceManager.GetString("txtGTOL", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGTOLBalloonPosition() As String
        Get
            Return ResourceManager.GetString("txtGTOLBalloonPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGtolXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtGtolXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGtolYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtGtolYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtGUID() As String
        Get
            Return ResourceManager.GetString("txtGUID", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHelp() As String
        Get
            Return ResourceManager.GetString("txtHelp", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHexagon() As String
        Get
            Return ResourceManager.GetString("txtHexagon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHideColumn() As String
        Get
            Return ResourceManager.GetString("txtHideColumn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHigh() As String
        Get
            Return ResourceManager.GetString("txtHigh", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHole() As String
        Get
            Return ResourceManager.GetString("txtHole", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHoleCallout() As String
        Get
            Return ResourceManager.GetString("txtHoleCallout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHoleCallouts() As String
        Get
            Return ResourceManager.GetString("txtHoleCallouts", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHoleCalloutXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtHoleCalloutXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtHoleCalloutYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtHoleCalloutYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtImport() As String
        Get
            Return ResourceManager.GetString("txtImport", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInches() As String
        Get
            Return ResourceManager.GetString("txtInches", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtIncidental() As String
        Get
            Return ResourceManager.GetString("txtIncidental", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInclude() As String
        Get
            Return ResourceManager.GetString("txtInclude", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtIncludeLeader() As String
        Get
            Return ResourceManager.GetString("txtIncludeLeader", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInsert() As String
        Get
            Return ResourceManager.GetString("txtInsert", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInsertCADSymbol() As String
        Get
            Return ResourceManager.GetString("txtInsertCADSymbol", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInsertColumn() As String
        Get
            Return ResourceManager.GetString("txtInsertColumn", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInsertCutCharacteristics() As String
        Get
            Return ResourceManager.GetString("txtInsertCutCharacteristics", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInsertRow() As String
        Get
            Return ResourceManager.GetString("txtInsertRow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspection() As String
        Get
            Return ResourceManager.GetString("txtInspection", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionDimsOnly() As String
        Get
            Return ResourceManager.GetString("txtInspectionDimsOnly", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionLevel() As String
        Get
            Return ResourceManager.GetString("txtInspectionLevel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionMethod() As String
        Get
            Return ResourceManager.GetString("txtInspectionMethod", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionOnly() As String
        Get
            Return ResourceManager.GetString("txtInspectionOnly", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionSheet() As String
        Get
            Return ResourceManager.GetString("txtInspectionSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionTag() As String
        Get
            Return ResourceManager.GetString("txtInspectionTag", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionType() As String
        Get
            Return ResourceManager.GetString("txtInspectionType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInspectionVariable() As String
        Get
            Return ResourceManager.GetString("txtInspectionVariable", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtInstance() As String
        Get
            Return ResourceManager.GetString("txtInstance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtJobInformation() As String
        Get
            Return ResourceManager.GetString("txtJobInformation", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtJobNumber() As String
        Get
            Return ResourceManager.GetString("txtJobNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtJOBNumberTTip() As String
        Get
            Return ResourceManager.GetString("txtJOBNumberTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtKey() As String
        Get
            Return ResourceManager.GetString("txtKey", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtKeyAttribute() As String
        Get
            Return ResourceManager.GetString("txtKeyAttribute", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtKeyFormat() As String
        Get
            Return ResourceManager.GetString("txtKeyFormat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtKilometers() As String
        Get
            Return ResourceManager.GetString("txtKilometers", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLaunchTemplateEditor() As String
        Get
            Return ResourceManager.GetString("txtLaunchTemplateEditor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLayDirection() As String
        Get
            Return ResourceManager.GetString("txtLayDirection", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLeader() As String
        Get
            Return ResourceManager.GetString("txtLeader", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLength() As String
        Get
            Return ResourceManager.GetString("txtLength", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLevel() As String
        Get
            Return ResourceManager.GetString("txtLevel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLicenseServer() As String
        Get
            Return ResourceManager.GetString("txtLicenseServer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLicenseServerSettings() As String
        Get
            Return ResourceManager.GetString("txtLicenseServerSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLicenseType() As String
        Get
            Return ResourceManager.GetString("txtLicenseType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLicensing() As String
        Get
            Return ResourceManager.GetString("txtLicensing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLinear() As String
        Get
            Return ResourceManager.GetString("txtLinear", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLinearDims() As String
        Get
            Return ResourceManager.GetString("txtLinearDims", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLoadData() As String
        Get
            Return ResourceManager.GetString("txtLoadData", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLocation() As String
        Get
            Return ResourceManager.GetString("txtLocation", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLogin() As String
        Get
            Return ResourceManager.GetString("txtLogin", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLotSize() As String
        Get
            Return ResourceManager.GetString("txtLotSize", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLotSizeTTip() As String
        Get
            Return ResourceManager.GetString("txtLotSizeTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLow() As String
        Get
            Return ResourceManager.GetString("txtLow", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLower() As String
        Get
            Return ResourceManager.GetString("txtLower", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLowerLimit() As String
        Get
            Return ResourceManager.GetString("txtLowerLimit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtLowerLimitShort() As String
        Get
            Return ResourceManager.GetString("txtLowerLimitShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMajor() As String
        Get
            Return ResourceManager.GetString("txtMajor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMakeKey() As String
        Get
            Return ResourceManager.GetString("txtMakeKey", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMakeNotKey() As String
        Get
            Return ResourceManager.GetString("txtMakeNotKey", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMappedBOMField() As String
        Get
            Return ResourceManager.GetString("txtMappedBOMField", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMass() As String
        Get
            Return ResourceManager.GetString("txtMass", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMaterial() As String
        Get
            Return ResourceManager.GetString("txtMaterial", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMatRemovalAllowance() As String
        Get
            Return ResourceManager.GetString("txtMatRemovalAllowance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMaxRoughness() As String
        Get
            Return ResourceManager.GetString("txtMaxRoughness", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMerge() As String
        Get
            Return ResourceManager.GetString("txtMerge", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMeters() As String
        Get
            Return ResourceManager.GetString("txtMeters", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMethod() As String
        Get
            Return ResourceManager.GetString("txtMethod", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMicrons() As String
        Get
            Return ResourceManager.GetString("txtMicrons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMillimeters() As String
        Get
            Return ResourceManager.GetString("txtMillimeters", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMinor() As String
        Get
            Return ResourceManager.GetString("txtMinor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMinRoughness() As String
        Get
            Return ResourceManager.GetString("txtMinRoughness", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMinusTol() As String
        Get
            Return ResourceManager.GetString("txtMinusTol", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMinusTolDefaultTTip() As String
        Get
            Return ResourceManager.GetString("txtMinusTolDefaultTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMinusTolShort() As String
        Get
            Return ResourceManager.GetString("txtMinusTolShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMinutes() As String
        Get
            Return ResourceManager.GetString("txtMinutes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtModel() As String
        Get
            Return ResourceManager.GetString("txtModel", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtModelConfigSpecific() As String
        Get
            Return ResourceManager.GetString("txtModelConfigSpecific", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtModelParameterGroups() As String
        Get
            Return ResourceManager.GetString("txtModelParameterGroups", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtModelParameters() As String
        Get
            Return ResourceManager.GetString("txtModelParameters", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtModelProperty() As String
        Get
            Return ResourceManager.GetString("txtModelProperty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMultileaderNotes() As String
        Get
            Return ResourceManager.GetString("txtMultileaderNotes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtMultisheet() As String
        Get
            Return ResourceManager.GetString("txtMultisheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNA() As String
        Get
            Return ResourceManager.GetString("txtNA", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtName() As String
        Get
            Return ResourceManager.GetString("txtName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNewMethod() As String
        Get
            Return ResourceManager.GetString("txtNewMethod", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNewProcess() As String
        Get
            Return ResourceManager.GetString("txtNewProcess", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNewVendor() As String
        Get
            Return ResourceManager.GetString("txtNewVendor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNext() As String
        Get
            Return ResourceManager.GetString("txtNext", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNodeLockedLicense() As String
        Get
            Return ResourceManager.GetString("txtNodeLockedLicense", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNomenclature() As String
        Get
            Return ResourceManager.GetString("txtNomenclature", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNone() As String
        Get
            Return ResourceManager.GetString("txtNone", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNormal() As String
        Get
            Return ResourceManager.GetString("txtNormal", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNote() As String
        Get
            Return ResourceManager.GetString("txtNote", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNoteBalloonPosition() As String
        Get
            Return ResourceManager.GetString("txtNoteBalloonPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNoteCriteriaTTip() As String
        Get
            Return ResourceManager.GetString("txtNoteCriteriaTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNotes() As String
        Get
            Return ResourceManager.GetString("txtNotes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNoteSplit() As String
        Get
            Return ResourceManager.GetString("txtNoteSplit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNoteXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtNoteXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtNoteYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtNoteYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOccurrences() As String
        Get
            Return ResourceManager.GetString("txtOccurrences", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOffsets() As String
        Get
            Return ResourceManager.GetString("txtOffsets", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOK() As String
        Get
            Return ResourceManager.GetString("txtOK", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOne() As String
        Get
            Return ResourceManager.GetString("txtOne", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOrientation() As String
        Get
            Return ResourceManager.GetString("txtOrientation", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOriginalNoteTTip() As String
        Get
            Return ResourceManager.GetString("txtOriginalNoteTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOtherRoughValues() As String
        Get
            Return ResourceManager.GetString("txtOtherRoughValues", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOtherSide() As String
        Get
            Return ResourceManager.GetString("txtOtherSide", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtOverriddenValue() As String
        Get
            Return ResourceManager.GetString("txtOverriddenValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtParallelism() As String
        Get
            Return ResourceManager.GetString("txtParallelism", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPartName() As String
        Get
            Return ResourceManager.GetString("txtPartName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPartNumber() As String
        Get
            Return ResourceManager.GetString("txtPartNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPartRevision() As String
        Get
            Return ResourceManager.GetString("txtPartRevision", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPassword() As String
        Get
            Return ResourceManager.GetString("txtPassword", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPaste() As String
        Get
            Return ResourceManager.GetString("txtPaste", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPasteWithoutConverting() As String
        Get
            Return ResourceManager.GetString("txtPasteWithoutConverting", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPath() As String
        Get
            Return ResourceManager.GetString("txtPath", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPDFFilter() As String
        Get
            Return ResourceManager.GetString("txtPDFFilter", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPentagon() As String
        Get
            Return ResourceManager.GetString("txtPentagon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPerpendicularity() As String
        Get
            Return ResourceManager.GetString("txtPerpendicularity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPlusTol() As String
        Get
            Return ResourceManager.GetString("txtPlusTol", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPlusTolDefaultTTip() As String
        Get
            Return ResourceManager.GetString("txtPlusTolDefaultTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPlusTolerance() As String
        Get
            Return ResourceManager.GetString("txtPlusTolerance", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPlusTolShort() As String
        Get
            Return ResourceManager.GetString("txtPlusTolShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPortNumber() As String
        Get
            Return ResourceManager.GetString("txtPortNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPosition() As String
        Get
            Return ResourceManager.GetString("txtPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPrecision() As String
        Get
            Return ResourceManager.GetString("txtPrecision", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPrefix() As String
        Get
            Return ResourceManager.GetString("txtPrefix", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtPrevious() As String
        Get
            Return ResourceManager.GetString("txtPrevious", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProcess() As String
        Get
            Return ResourceManager.GetString("txtProcess", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProductionMethod() As String
        Get
            Return ResourceManager.GetString("txtProductionMethod", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProductionMethod2() As String
        Get
            Return ResourceManager.GetString("txtProductionMethod2", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProfile() As String
        Get
            Return ResourceManager.GetString("txtProfile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProfileOfLine() As String
        Get
            Return ResourceManager.GetString("txtProfileOfLine", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProjectSettings() As String
        Get
            Return ResourceManager.GetString("txtProjectSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProperties() As String
        Get
            Return ResourceManager.GetString("txtProperties", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProxyEntities() As String
        Get
            Return ResourceManager.GetString("txtProxyEntities", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProxyEntity() As String
        Get
            Return ResourceManager.GetString("txtProxyEntity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProxyEntityBalloonPosition() As String
        Get
            Return ResourceManager.GetString("txtProxyEntityBalloonPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProxyEntityXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtProxyEntityXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtProxyEntityYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtProxyEntityYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtQtySplit() As String
        Get
            Return ResourceManager.GetString("txtQtySplit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtQuantity() As String
        Get
            Return ResourceManager.GetString("txtQuantity", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRadial() As String
        Get
            Return ResourceManager.GetString("txtRadial", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRadians() As String
        Get
            Return ResourceManager.GetString("txtRadians", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReceiveTimeout() As String
        Get
            Return ResourceManager.GetString("txtReceiveTimeout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReduced() As String
        Get
            Return ResourceManager.GetString("txtReduced", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReference() As String
        Get
            Return ResourceManager.GetString("txtReference", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReferenceDims() As String
        Get
            Return ResourceManager.GetString("txtReferenceDims", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReferenceValue() As String
        Get
            Return ResourceManager.GetString("txtReferenceValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRefShort() As String
        Get
            Return ResourceManager.GetString("txtRefShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRegularFormat() As String
        Get
            Return ResourceManager.GetString("txtRegularFormat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReject() As String
        Get
            Return ResourceManager.GetString("txtReject", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRemove() As String
        Get
            Return ResourceManager.GetString("txtRemove", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRemoveAll() As String
        Get
            Return ResourceManager.GetString("txtRemoveAll", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRemoveBalloons() As String
        Get
            Return ResourceManager.GetString("txtRemoveBalloons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRemoveTrailingZeros() As String
        Get
            Return ResourceManager.GetString("txtRemoveTrailingZeros", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtReportNumber() As String
        Get
            Return ResourceManager.GetString("txtReportNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRevert() As String
        Get
            Return ResourceManager.GetString("txtRevert", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRevertToNodeLocked() As String
        Get
            Return ResourceManager.GetString("txtRevertToNodeLocked", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRevision() As String
        Get
            Return ResourceManager.GetString("txtRevision", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRotateBalloon() As String
        Get
            Return ResourceManager.GetString("txtRotateBalloon", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRoughSpacing() As String
        Get
            Return ResourceManager.GetString("txtRoughSpacing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRowsAtoZ() As String
        Get
            Return ResourceManager.GetString("txtRowsAtoZ", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtRunout() As String
        Get
            Return ResourceManager.GetString("txtRunout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSampleSize() As String
        Get
            Return ResourceManager.GetString("txtSampleSize", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSampling() As String
        Get
            Return ResourceManager.GetString("txtSampling", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSamplingInfo() As String
        Get
            Return ResourceManager.GetString("txtSamplingInfo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSamplingLength() As String
        Get
            Return ResourceManager.GetString("txtSamplingLength", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSave() As String
        Get
            Return ResourceManager.GetString("txtSave", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSecondaryUnits() As String
        Get
            Return ResourceManager.GetString("txtSecondaryUnits", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSecondRequirement() As String
        Get
            Return ResourceManager.GetString("txtSecondRequirement", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSeconds() As String
        Get
            Return ResourceManager.GetString("txtSeconds", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSeeDrawing() As String
        Get
            Return ResourceManager.GetString("txtSeeDrawing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSeeHoleCallout() As String
        Get
            Return ResourceManager.GetString("txtSeeHoleCallout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSeeSurfaceFinish() As String
        Get
            Return ResourceManager.GetString("txtSeeSurfaceFinish", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSeeWeldSymbol() As String
        Get
            Return ResourceManager.GetString("txtSeeWeldSymbol", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectBalloons() As String
        Get
            Return ResourceManager.GetString("txtSelectBalloons", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectCustomProperty() As String
        Get
            Return ResourceManager.GetString("txtSelectCustomProperty", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectDeselect() As String
        Get
            Return ResourceManager.GetString("txtSelectDeselect", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectDrawing() As String
        Get
            Return ResourceManager.GetString("txtSelectDrawing", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelected() As String
        Get
            Return ResourceManager.GetString("txtSelected", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectedShort() As String
        Get
            Return ResourceManager.GetString("txtSelectedShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectForExport() As String
        Get
            Return ResourceManager.GetString("txtSelectForExport", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSelectRows() As String
        Get
            Return ResourceManager.GetString("txtSelectRows", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSendTimeout() As String
        Get
            Return ResourceManager.GetString("txtSendTimeout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSerialNumber() As String
        Get
            Return ResourceManager.GetString("txtSerialNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtServerName() As String
        Get
            Return ResourceManager.GetString("txtServerName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtServerNameTTip() As String
        Get
            Return ResourceManager.GetString("txtServerNameTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSFSymbolXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtSFSymbolXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSFSymbolYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtSFSymbolYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtShape() As String
        Get
            Return ResourceManager.GetString("txtShape", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSheet() As String
        Get
            Return ResourceManager.GetString("txtSheet", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSheetFormat() As String
        Get
            Return ResourceManager.GetString("txtSheetFormat", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSingleMultilineNotes() As String
        Get
            Return ResourceManager.GetString("txtSingleMultilineNotes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSort() As String
        Get
            Return ResourceManager.GetString("txtSort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSortAscending() As String
        Get
            Return ResourceManager.GetString("txtSortAscending", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSortCharacteristics() As String
        Get
            Return ResourceManager.GetString("txtSortCharacteristics", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSortDescending() As String
        Get
            Return ResourceManager.GetString("txtSortDescending", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSource() As String
        Get
            Return ResourceManager.GetString("txtSource", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSpecData() As String
        Get
            Return ResourceManager.GetString("txtSpecData", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSpecification() As String
        Get
            Return ResourceManager.GetString("txtSpecification", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSpecificationNoGDT() As String
        Get
            Return ResourceManager.GetString("txtSpecificationNoGDT", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSpecificationNumeric() As String
        Get
            Return ResourceManager.GetString("txtSpecificationNumeric", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSpecifications() As String
        Get
            Return ResourceManager.GetString("txtSpecifications", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSplitChamferDimensions() As String
        Get
            Return ResourceManager.GetString("txtSplitChamferDimensions", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSplitDimTTip() As String
        Get
            Return ResourceManager.GetString("txtSplitDimTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSquare() As String
        Get
            Return ResourceManager.GetString("txtSquare", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSquareCircle() As String
        Get
            Return ResourceManager.GetString("txtSquareCircle", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtStartNumber() As String
        Get
            Return ResourceManager.GetString("txtStartNumber", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtStraightness() As String
        Get
            Return ResourceManager.GetString("txtStraightness", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSubType() As String
        Get
            Return ResourceManager.GetString("txtSubType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSurfaceFinish() As String
        Get
            Return ResourceManager.GetString("txtSurfaceFinish", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSurfaceFinishes() As String
        Get
            Return ResourceManager.GetString("txtSurfaceFinishes", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSurfacePattern() As String
        Get
            Return ResourceManager.GetString("txtSurfacePattern", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSymbol() As String
        Get
            Return ResourceManager.GetString("txtSymbol", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSymbolBalloonPosition() As String
        Get
            Return ResourceManager.GetString("txtSymbolBalloonPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtSymmetry() As String
        Get
            Return ResourceManager.GetString("txtSymmetry", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTemplate() As String
        Get
            Return ResourceManager.GetString("txtTemplate", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTemplateName() As String
        Get
            Return ResourceManager.GetString("txtTemplateName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTemplatePath() As String
        Get
            Return ResourceManager.GetString("txtTemplatePath", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTemplateType() As String
        Get
            Return ResourceManager.GetString("txtTemplateType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtThirdRequirement() As String
        Get
            Return ResourceManager.GetString("txtThirdRequirement", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtThree() As String
        Get
            Return ResourceManager.GetString("txtThree", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTight() As String
        Get
            Return ResourceManager.GetString("txtTight", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTightened() As String
        Get
            Return ResourceManager.GetString("txtTightened", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtToleranceSettings() As String
        Get
            Return ResourceManager.GetString("txtToleranceSettings", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTotalRunout() As String
        Get
            Return ResourceManager.GetString("txtTotalRunout", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTriangle() As String
        Get
            Return ResourceManager.GetString("txtTriangle", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtTwo() As String
        Get
            Return ResourceManager.GetString("txtTwo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtType() As String
        Get
            Return ResourceManager.GetString("txtType", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUnassigned() As String
        Get
            Return ResourceManager.GetString("txtUnassigned", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUnderline() As String
        Get
            Return ResourceManager.GetString("txtUnderline", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUnexpectedUnits() As String
        Get
            Return ResourceManager.GetString("txtUnexpectedUnits", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUnits() As String
        Get
            Return ResourceManager.GetString("txtUnits", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUnknownHoleFit() As String
        Get
            Return ResourceManager.GetString("txtUnknownHoleFit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUnknownShaftFit() As String
        Get
            Return ResourceManager.GetString("txtUnknownShaftFit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUpper() As String
        Get
            Return ResourceManager.GetString("txtUpper", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUpperLimit() As String
        Get
            Return ResourceManager.GetString("txtUpperLimit", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUpperLimitShort() As String
        Get
            Return ResourceManager.GetString("txtUpperLimitShort", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUseNodelockedAsBackup() As String
        Get
            Return ResourceManager.GetString("txtUseNodelockedAsBackup", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUseOverriddenValue() As String
        Get
            Return ResourceManager.GetString("txtUseOverriddenValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUserDefined() As String
        Get
            Return ResourceManager.GetString("txtUserDefined", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUserName() As String
        Get
            Return ResourceManager.GetString("txtUserName", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUseSecondaryValue() As String
        Get
            Return ResourceManager.GetString("txtUseSecondaryValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtUseSpecificLayer() As String
        Get
            Return ResourceManager.GetString("txtUseSpecificLayer", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtValue() As String
        Get
            Return ResourceManager.GetString("txtValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtVendor() As String
        Get
            Return ResourceManager.GetString("txtVendor", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtVendors() As String
        Get
            Return ResourceManager.GetString("txtVendors", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtView() As String
        Get
            Return ResourceManager.GetString("txtView", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtWavinessValue() As String
        Get
            Return ResourceManager.GetString("txtWavinessValue", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtWelds() As String
        Get
            Return ResourceManager.GetString("txtWelds", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtWeldSymbol() As String
        Get
            Return ResourceManager.GetString("txtWeldSymbol", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtWeldSymbolXOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtWeldSymbolXOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtWeldSymbolYOffsetTTip() As String
        Get
            Return ResourceManager.GetString("txtWeldSymbolYOffsetTTip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtXOffset() As String
        Get
            Return ResourceManager.GetString("txtXOffset", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtXPosition() As String
        Get
            Return ResourceManager.GetString("txtXPosition", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtYOffset() As String
        Get
            Return ResourceManager.GetString("txtYOffset", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property txtYPosition() As String
        Get
            Return ResourceManager.GetString("txtYPosition", resourceCulture)
        End Get
    End Property
End Class
