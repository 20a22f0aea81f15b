' Partial Windows Forms form that holds passenger detail input controls: combo boxes for names,
' places and occupation, check boxes for yes/no answers, and labels. It also holds private module
' state and public DataSet fields that other code can assign. The constructor calls
' InitializeComponent to build the controls. Dispose releases the shared components container
' before handing off to the base form's cleanup.
Partial Public Class frmPassengerDetail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for designer-created components; Dispose releases it only when disposing is True
    ''' and it has been created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because these fields are WithEvents, any handler declared with a Handles clause on a field
    ''' is attached when that field is assigned and detached when it is reassigned.
    ''' </summary>
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents cboCity As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCity3 As Janus.Windows.EditControls.UIComboBox

    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboCountry2 As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboOccupation As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboState As Janus.Windows.EditControls.UIComboBox

    Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents chkPreviouslyDeported As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkAnarchy As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkCitizen As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkFH As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkHome As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkOverthrow As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPoly As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPrison As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRead As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkTicket As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkUS As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkWrite As Janus.Windows.EditControls.UICheckBox


    Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label

#Region "Declarations"
    ''' <summary>
    ''' Starts False on every new instance.
    ''' </summary>
    Private mbRequireName As Boolean = False
    Private Const MODULE_NAME As String = "frmPassengerDetail"
    ''' <summary>
    ''' Public with no initializer, so it defaults to False and other code can read or reset it
    ''' directly.
    ''' </summary>
    Public mblnValueChange As Boolean
    Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument
    ''' <summary>
    ''' These initializers run on each construction, before the constructor body, so both objects
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Private mclsForm As frmDocument = New frmDocument
    Private mclsDict As CBLDictionary = New CBLDictionary
    ''' <summary>
    ''' Declared As Object, so it holds the boxed enum value and the compiler does not check later
    ''' assignments against the enum type.
    ''' </summary>
    Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument
    ''' <summary>
    ''' None of these DataSet fields is initialized here; each stays Nothing until other code
    ''' assigns it.
    ''' </summary>
    Public mdsNationality As DataSet
    Public mdsState As DataSet
    Public mdsCity As DataSet
    Public mdsCountry As DataSet
    Public mdsGiven As DataSet
    Public mdsOccupation As DataSet
    Public mdsRole As DataSet
    Public mdsSurname As DataSet
#End Region

    ''' <summary>
    ''' Until InitializeComponent runs, every control field is Nothing, so control-dependent setup
    ''' has to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' disposing is True for an explicit Dispose call and False from finalization, where managed
    ''' objects such as the container must not be touched.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs last, so the container is released before the base form disposes itself.
        MyBase.Dispose(disposing)
    End Sub
End Class
