Partial Class frmPartNumber
    Inherits System.Windows.Forms.Form

    Public lblExistingAttributeDescription(10) As System.Windows.Forms.Label
    Public lblExistingAttributeName(10) As System.Windows.Forms.Label
    Public lblExistingSubpartDescription(10) As System.Windows.Forms.Label
    Public lblExistingSubpartName(10) As System.Windows.Forms.Label
    Public lblExistingSubpartQuantity(10) As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents mnuExitPartNumber As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents txtPartDescriptionDisplay As System.Windows.Forms.TextBox
    Public WithEvents cmdPartTypeAcceptChanges As System.Windows.Forms.Button
    Public WithEvents chkIsActiveDisplay As System.Windows.Forms.CheckBox
    Public WithEvents chkIsProductionDisplay As System.Windows.Forms.CheckBox
    Public WithEvents chkIsPrototypeDisplay As System.Windows.Forms.CheckBox
    Public WithEvents chkUniqueSerialNumbersDisplay As System.Windows.Forms.CheckBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents framePartType As System.Windows.Forms.GroupBox
    Public WithEvents txtAddAttributeDescription As System.Windows.Forms.TextBox
    Public WithEvents txtAddAttributeName As System.Windows.Forms.TextBox
    Public WithEvents cmdAddNewAttributeCancel As System.Windows.Forms.Button
    Public WithEvents cmdAddNewAttributeAccept As System.Windows.Forms.Button
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents frameAddAttribute As System.Windows.Forms.GroupBox
    Public WithEvents cmdRemoveAttribute As System.Windows.Forms.Button
    Public WithEvents cmdAddAttribute As System.Windows.Forms.Button
    Public WithEvents cmdAttributePageUp As System.Windows.Forms.Button
    Public WithEvents cmdAttributePageDown As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_10 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_10 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_9 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_9 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_8 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_8 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_7 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_7 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_6 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_6 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_5 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_5 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_4 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_4 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_3 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_3 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_2 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_2 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeDescription_1 As System.Windows.Forms.Label
    Public WithEvents _lblExistingAttributeName_1 As System.Windows.Forms.Label
    Public WithEvents frameExistingAttributes As System.Windows.Forms.GroupBox
    Public WithEvents cboPartnumber As System.Windows.Forms.ComboBox
    Public WithEvents cmdSubpartPageUp As System.Windows.Forms.Button
    Public WithEvents cmdSubpartPageDown As System.Windows.Forms.Button
    Public WithEvents _lblExistingSubpartQuantity_10 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartDescription_10 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartName_10 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_9 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartDescription_9 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartName_9 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_8 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartDescription_8 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartName_8 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_7 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartDescription_7 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartName_7 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_6 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartDescription_6 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartName_6 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_5 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_4 As System.Windows.Forms.Label
    Public WithEvents _lblExistingSubpartQuantity_3 As System.Windows.Forms.Label
End Class
