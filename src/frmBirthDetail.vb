' Declares the birth-detail form's controls and its form-level state. The controls are Janus combo
' boxes for the father's and mother's places, occupations, names, role and place, plus two check
' boxes and labels. The state fields are a dictionary and document helper, a document-type value,
' a change flag, and public data sets for the combo box codes. The constructor builds the
' controls, and Dispose releases the component container before the base form tears itself down.
Option Explicit On 

Imports System.Runtime.InteropServices.Marshal
Imports Clooz.CBLDictionary

Partial Public Class frmBirthDetail
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' The base Form constructor runs first, then InitializeComponent fills in the control fields, so
  ''' any setup that touches those controls must come after that call.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call

  End Sub

  'Form overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' Components are released only when disposing is True, meaning an explicit Dispose, because
    ' the finalizer path must not touch other managed objects; the container can be Nothing when
    ' no component needed one.
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' The base Dispose runs whatever the flag is, so the Form still frees its window handle and
    ' child controls.
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets Handles clauses bind to these controls; the _Father and _Mather suffixes pair
  ''' each location or occupation box for the two parents.
  ''' </summary>
  Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
  Friend WithEvents btnExit As Janus.Windows.EditControls.UIButton
  Friend WithEvents cboCity_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboCountry_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboCounty_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboName1 As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboGiven As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboName6 As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboOccupation_Mother As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboMonth As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboName2 As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboCity_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboCountry_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboCounty_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboParish_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboState_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboStreet_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboTownShip_Mather As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboOccupation_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboParish_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboName5 As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboPlace As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboRole As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboState_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboSurname As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents cboTownShip_Father As Janus.Windows.EditControls.UIComboBox
  Friend WithEvents chkLegitimate As Janus.Windows.EditControls.UICheckBox
  Friend WithEvents chkPrimary As Janus.Windows.EditControls.UICheckBox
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

#End Region

#Region " Code from 1916 birth detail "
  Dim mbRequireName As Boolean = False
  Private Const MODULE_NAME As String = "frmBirthDetail"

  ''' <summary>
  ''' Public so code outside the form can read or reset it; like any Boolean field it starts False.
  ''' </summary>
  Public mblnValueChange As Boolean

  Private mudtPFLDocument As CBLDoc.PeopleFileLinkDocument

  'Variables for use in documents
  Private mclsForm As New frmDocument
  ''' <summary>
  ''' These field initializers run when the form is constructed, before the body of New and before
  ''' InitializeComponent.
  ''' </summary>
  Private mclsDict As New CBLDictionary
  ''' <summary>
  ''' Held as Object, so the enum value is boxed and starts as the generic document type until
  ''' something assigns another.
  ''' </summary>
  Private menmDocType As Object = CBLDoc.DocTypeEnum.dtGenericDocument

  'Data sets to hold codes for the combo boxes
  Public mdsOccupation As System.Data.DataSet
  ''' <summary>
  ''' These sets are only declared, so each stays Nothing until other code assigns it; anything
  ''' binding a combo box to one must handle that.
  ''' </summary>
  Public mdsState As System.Data.DataSet
  Public mdsParish As System.Data.DataSet
  Public mdsCounty As System.Data.DataSet
  Public mdsTownship As System.Data.DataSet
  Public mdsCity As System.Data.DataSet
  Public mdsCountry As System.Data.DataSet
  Public mdsStreetName As System.Data.DataSet
  Public mdsRole As System.Data.DataSet
  Public mdsPlace As System.Data.DataSet
  Public mdsGiven As System.Data.DataSet
  Public mdsSurname As System.Data.DataSet
  Public mdsName As System.Data.DataSet

#End Region

End Class
