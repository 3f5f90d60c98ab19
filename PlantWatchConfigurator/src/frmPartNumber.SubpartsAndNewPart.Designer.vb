Partial Class frmPartNumber
    Inherits System.Windows.Forms.Form

    Public WithEvents _lblExistingSubpartQuantity_2 As Label
    Public WithEvents _lblExistingSubpartQuantity_1 As Label
    Public WithEvents _lblExistingSubpartName_5 As Label
    Public WithEvents _lblExistingSubpartDescription_5 As Label
    Public WithEvents _lblExistingSubpartDescription_4 As Label
    Public WithEvents _lblExistingSubpartDescription_3 As Label
    Public WithEvents _lblExistingSubpartDescription_2 As Label
    Public WithEvents _lblExistingSubpartDescription_1 As Label
    Public WithEvents _lblExistingSubpartName_4 As Label
    Public WithEvents _lblExistingSubpartName_3 As Label
    Public WithEvents _lblExistingSubpartName_2 As Label
    Public WithEvents _lblExistingSubpartName_1 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents frameExistingSubParts As GroupBox
    Public WithEvents txtAddSubpartnumberQuantity As TextBox
    Public WithEvents cboAddSubpartnumber As ComboBox
    Public WithEvents cmdAddNewSubpartAccept As Button
    Public WithEvents cmdAddNewSubpartCancel As Button
    Public WithEvents Label8 As Label
    Public WithEvents lblAddSubpartDescription As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label6 As Label
    Public WithEvents frameAddSubPart As GroupBox
    Public WithEvents chkUniqueSerialNumbers As CheckBox
    Public WithEvents chkIsPrototype As CheckBox
    Public WithEvents chkIsProduction As CheckBox
    Public WithEvents chkIsActive As CheckBox
    Public WithEvents cmdAddNewPartCancel As Button
    Public WithEvents cmdAddNewPartAccept As Button
    Public WithEvents txtNewpartDescription As TextBox
    Public WithEvents txtNewPartPartNumber As TextBox
    Public WithEvents Label5 As Label
    Public WithEvents Label4 As Label
    Public WithEvents frameAddNewPartnumber As GroupBox
    Public WithEvents cmdRemoveSubPartnumber As Button
    Public WithEvents cmdAddSubPartnumber As Button
    Public WithEvents cmdAddNewPart As Button
    Public WithEvents Label9 As Label
    Public WithEvents lblPartDescription As Label
End Class
