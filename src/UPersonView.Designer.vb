<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UPersonView
	Inherits System.Windows.Forms.UserControl

	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents txtAltID As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents txtGiven As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtBirth As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents txtSurname As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents txtMarriage As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents txtDeath As Janus.Windows.GridEX.EditControls.EditBox
	Friend WithEvents daPeople As System.Data.OleDb.OleDbDataAdapter
	Friend WithEvents daConn As System.Data.OleDb.OleDbConnection
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
	Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbConnection1 As System.Data.OleDb.OleDbConnection
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnFind As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPersonID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents butReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtSuffix As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPrefix As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtMarriedNames As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton

    'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UPersonView))
		Me.btnDelete = New Janus.Windows.EditControls.UIButton
		Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.txtAltID = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.txtGiven = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtBirth = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtSurname = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.txtMarriage = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtDeath = New Janus.Windows.GridEX.EditControls.EditBox
		Me.daPeople = New System.Data.OleDb.OleDbDataAdapter
		Me.OleDbDeleteCommand1 = New System.Data.OleDb.OleDbCommand
		Me.OleDbConnection1 = New System.Data.OleDb.OleDbConnection
		Me.OleDbInsertCommand1 = New System.Data.OleDb.OleDbCommand
		Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
		Me.OleDbUpdateCommand1 = New System.Data.OleDb.OleDbCommand
		Me.daConn = New System.Data.OleDb.OleDbConnection
		Me.btnOK = New Janus.Windows.EditControls.UIButton
		Me.btnFind = New Janus.Windows.EditControls.UIButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.txtPersonID = New Janus.Windows.GridEX.EditControls.EditBox
		Me.butReport = New Janus.Windows.EditControls.UIButton
		Me.btnCancel = New Janus.Windows.EditControls.UIButton
		Me.txtSuffix = New Janus.Windows.GridEX.EditControls.EditBox
		Me.txtPrefix = New Janus.Windows.GridEX.EditControls.EditBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.txtMarriedNames = New Janus.Windows.GridEX.EditControls.EditBox
		Me.SuspendLayout()
		'
		'btnDelete
		'
		Me.btnDelete.Location = New System.Drawing.Point(520, 8)
		Me.btnDelete.Name = "btnDelete"
		Me.btnDelete.Size = New System.Drawing.Size(64, 24)
		Me.btnDelete.TabIndex = 10
		Me.btnDelete.Text = "&Delete"
		Me.btnDelete.Visible = False
		Me.btnDelete.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
		'
		'txtRemarks
		'
		Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtRemarks.Location = New System.Drawing.Point(112, 208)
		Me.txtRemarks.Multiline = True
		Me.txtRemarks.Name = "txtRemarks"
		Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtRemarks.Size = New System.Drawing.Size(524, 96)
		Me.txtRemarks.TabIndex = 9
		Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label3
		'
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(48, 208)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(56, 20)
		Me.Label3.TabIndex = 49
		Me.Label3.Text = "Remarks"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label1
		'
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(361, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(82, 20)
		Me.Label1.TabIndex = 48
		Me.Label1.Text = "Alternate ID"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtAltID
		'
		Me.txtAltID.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtAltID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtAltID.Location = New System.Drawing.Point(452, 48)
		Me.txtAltID.Name = "txtAltID"
		Me.txtAltID.Size = New System.Drawing.Size(184, 20)
		Me.txtAltID.TabIndex = 5
		Me.txtAltID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtAltID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label4
		'
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(340, 144)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(104, 20)
		Me.Label4.TabIndex = 47
		Me.Label4.Text = "Death/Burial Date"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label8
		'
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(24, 80)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(80, 20)
		Me.Label8.TabIndex = 46
		Me.Label8.Text = "Given Name"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtGiven
		'
		Me.txtGiven.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtGiven.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtGiven.Location = New System.Drawing.Point(112, 80)
		Me.txtGiven.Name = "txtGiven"
		Me.txtGiven.Size = New System.Drawing.Size(200, 20)
		Me.txtGiven.TabIndex = 1
		Me.txtGiven.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtGiven.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label7
		'
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(364, 72)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(80, 32)
		Me.Label7.TabIndex = 45
		Me.Label7.Text = "Birth/ Baptism Date"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtBirth
		'
		Me.txtBirth.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtBirth.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtBirth.Location = New System.Drawing.Point(452, 80)
		Me.txtBirth.Name = "txtBirth"
		Me.txtBirth.Size = New System.Drawing.Size(184, 20)
		Me.txtBirth.TabIndex = 6
		Me.txtBirth.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtBirth.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label6
		'
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.Location = New System.Drawing.Point(24, 48)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(80, 20)
		Me.Label6.TabIndex = 44
		Me.Label6.Text = "Surname"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtSurname
		'
		Me.txtSurname.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtSurname.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtSurname.Location = New System.Drawing.Point(112, 48)
		Me.txtSurname.Name = "txtSurname"
		Me.txtSurname.Size = New System.Drawing.Size(200, 20)
		Me.txtSurname.TabIndex = 0
		Me.txtSurname.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtSurname.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label5
		'
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(356, 112)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(88, 20)
		Me.Label5.TabIndex = 43
		Me.Label5.Text = "Marriage Date"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtMarriage
		'
		Me.txtMarriage.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtMarriage.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtMarriage.Location = New System.Drawing.Point(452, 112)
		Me.txtMarriage.Name = "txtMarriage"
		Me.txtMarriage.Size = New System.Drawing.Size(184, 20)
		Me.txtMarriage.TabIndex = 7
		Me.txtMarriage.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtMarriage.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtDeath
		'
		Me.txtDeath.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtDeath.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtDeath.Location = New System.Drawing.Point(452, 144)
		Me.txtDeath.Name = "txtDeath"
		Me.txtDeath.Size = New System.Drawing.Size(184, 20)
		Me.txtDeath.TabIndex = 8
		Me.txtDeath.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtDeath.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'daPeople
		'
		Me.daPeople.DeleteCommand = Me.OleDbDeleteCommand1
		Me.daPeople.InsertCommand = Me.OleDbInsertCommand1
		Me.daPeople.SelectCommand = Me.OleDbSelectCommand1
		Me.daPeople.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "tblPeople", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("AlternatePersonID", "AlternatePersonID"), New System.Data.Common.DataColumnMapping("BirthYear", "BirthYear"), New System.Data.Common.DataColumnMapping("DeathYear", "DeathYear"), New System.Data.Common.DataColumnMapping("Given", "Given"), New System.Data.Common.DataColumnMapping("MarriageYear", "MarriageYear"), New System.Data.Common.DataColumnMapping("PersonID", "PersonID"), New System.Data.Common.DataColumnMapping("Remarks", "Remarks"), New System.Data.Common.DataColumnMapping("Surname", "Surname")})})
		Me.daPeople.UpdateCommand = Me.OleDbUpdateCommand1
		'
		'OleDbDeleteCommand1
		'
		Me.OleDbDeleteCommand1.CommandText = resources.GetString("OleDbDeleteCommand1.CommandText")
		Me.OleDbDeleteCommand1.Connection = Me.OleDbConnection1
		Me.OleDbDeleteCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("Original_PersonID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PersonID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_AlternatePersonID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AlternatePersonID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_AlternatePersonID1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AlternatePersonID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_BirthYear", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BirthYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_BirthYear1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BirthYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_DeathYear", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeathYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_DeathYear1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeathYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Given", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Given", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Given1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Given", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_MarriageYear", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarriageYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_MarriageYear1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarriageYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing)})
		'
		'OleDbInsertCommand1
		'
		Me.OleDbInsertCommand1.CommandText = "INSERT INTO tblPeople(AlternatePersonID, BirthYear, DeathYear, Given, MarriageYe" & _
			"ar, Remarks, Surname) VALUES (?, ?, ?, ?, ?, ?, ?)"
		Me.OleDbInsertCommand1.Connection = Me.OleDbConnection1
		Me.OleDbInsertCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("AlternatePersonID", System.Data.OleDb.OleDbType.VarWChar, 50, "AlternatePersonID"), New System.Data.OleDb.OleDbParameter("BirthYear", System.Data.OleDb.OleDbType.VarWChar, 50, "BirthYear"), New System.Data.OleDb.OleDbParameter("DeathYear", System.Data.OleDb.OleDbType.VarWChar, 50, "DeathYear"), New System.Data.OleDb.OleDbParameter("Given", System.Data.OleDb.OleDbType.VarWChar, 255, "Given"), New System.Data.OleDb.OleDbParameter("MarriageYear", System.Data.OleDb.OleDbType.VarWChar, 50, "MarriageYear"), New System.Data.OleDb.OleDbParameter("Remarks", System.Data.OleDb.OleDbType.VarWChar, 0, "Remarks"), New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 255, "Surname")})
		'
		'OleDbSelectCommand1
		'
		Me.OleDbSelectCommand1.CommandText = "SELECT AlternatePersonID, BirthYear, DeathYear, Given, MarriageYear, PersonID, R" & _
			"emarks, Surname FROM tblPeople"
		Me.OleDbSelectCommand1.Connection = Me.OleDbConnection1
		'
		'OleDbUpdateCommand1
		'
		Me.OleDbUpdateCommand1.CommandText = resources.GetString("OleDbUpdateCommand1.CommandText")
		Me.OleDbUpdateCommand1.Connection = Me.OleDbConnection1
		Me.OleDbUpdateCommand1.Parameters.AddRange(New System.Data.OleDb.OleDbParameter() {New System.Data.OleDb.OleDbParameter("AlternatePersonID", System.Data.OleDb.OleDbType.VarWChar, 50, "AlternatePersonID"), New System.Data.OleDb.OleDbParameter("BirthYear", System.Data.OleDb.OleDbType.VarWChar, 50, "BirthYear"), New System.Data.OleDb.OleDbParameter("DeathYear", System.Data.OleDb.OleDbType.VarWChar, 50, "DeathYear"), New System.Data.OleDb.OleDbParameter("Given", System.Data.OleDb.OleDbType.VarWChar, 255, "Given"), New System.Data.OleDb.OleDbParameter("MarriageYear", System.Data.OleDb.OleDbType.VarWChar, 50, "MarriageYear"), New System.Data.OleDb.OleDbParameter("Remarks", System.Data.OleDb.OleDbType.VarWChar, 0, "Remarks"), New System.Data.OleDb.OleDbParameter("Surname", System.Data.OleDb.OleDbType.VarWChar, 255, "Surname"), New System.Data.OleDb.OleDbParameter("Original_PersonID", System.Data.OleDb.OleDbType.[Integer], 0, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PersonID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_AlternatePersonID", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AlternatePersonID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_AlternatePersonID1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AlternatePersonID", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_BirthYear", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BirthYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_BirthYear1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BirthYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_DeathYear", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeathYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_DeathYear1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DeathYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Given", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Given", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Given1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Given", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_MarriageYear", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarriageYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_MarriageYear1", System.Data.OleDb.OleDbType.VarWChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "MarriageYear", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Surname", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing), New System.Data.OleDb.OleDbParameter("Original_Surname1", System.Data.OleDb.OleDbType.VarWChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Surname", System.Data.DataRowVersion.Original, Nothing)})
		'
		'daConn
		'
		Me.daConn.ConnectionString = resources.GetString("daConn.ConnectionString")
		'
		'btnOK
		'
		Me.btnOK.Location = New System.Drawing.Point(344, 8)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.Size = New System.Drawing.Size(64, 24)
		Me.btnOK.TabIndex = 8
		Me.btnOK.Text = "O&K"
		Me.btnOK.Visible = False
		Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
		'
		'btnFind
		'
		Me.btnFind.Location = New System.Drawing.Point(376, 8)
		Me.btnFind.Name = "btnFind"
		Me.btnFind.Size = New System.Drawing.Size(64, 24)
		Me.btnFind.TabIndex = 11
		Me.btnFind.Text = "&Find"
		Me.btnFind.Visible = False
		Me.btnFind.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
		'
		'Label2
		'
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(24, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(80, 20)
		Me.Label2.TabIndex = 48
		Me.Label2.Text = "Person ID"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtPersonID
		'
		Me.txtPersonID.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPersonID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPersonID.BackColor = System.Drawing.SystemColors.Control
		Me.txtPersonID.Enabled = False
		Me.txtPersonID.Location = New System.Drawing.Point(112, 16)
		Me.txtPersonID.Name = "txtPersonID"
		Me.txtPersonID.Size = New System.Drawing.Size(200, 20)
		Me.txtPersonID.TabIndex = 34
		Me.txtPersonID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtPersonID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'butReport
		'
		Me.butReport.Location = New System.Drawing.Point(472, 8)
		Me.butReport.Name = "butReport"
		Me.butReport.Size = New System.Drawing.Size(64, 24)
		Me.butReport.TabIndex = 12
		Me.butReport.Text = "&Report"
		Me.butReport.Visible = False
		Me.butReport.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
		'
		'btnCancel
		'
		Me.btnCancel.Location = New System.Drawing.Point(424, 8)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(64, 24)
		Me.btnCancel.TabIndex = 9
		Me.btnCancel.Text = "&Cancel"
		Me.btnCancel.Visible = False
		Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.OfficeXP
		'
		'txtSuffix
		'
		Me.txtSuffix.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtSuffix.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtSuffix.Location = New System.Drawing.Point(112, 144)
		Me.txtSuffix.Name = "txtSuffix"
		Me.txtSuffix.Size = New System.Drawing.Size(200, 20)
		Me.txtSuffix.TabIndex = 3
		Me.txtSuffix.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtSuffix.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'txtPrefix
		'
		Me.txtPrefix.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtPrefix.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtPrefix.Location = New System.Drawing.Point(112, 112)
		Me.txtPrefix.Name = "txtPrefix"
		Me.txtPrefix.Size = New System.Drawing.Size(200, 20)
		Me.txtPrefix.TabIndex = 2
		Me.txtPrefix.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtPrefix.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(24, 144)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(80, 20)
		Me.Label9.TabIndex = 53
		Me.Label9.Text = "Suffix Title"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label10
		'
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(24, 112)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(80, 20)
		Me.Label10.TabIndex = 52
		Me.Label10.Text = "Prefix Title"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label11
		'
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(3, 176)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(101, 20)
		Me.Label11.TabIndex = 55
		Me.Label11.Text = "Married Names"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'txtMarriedNames
		'
		Me.txtMarriedNames.AutoScrollMargin = New System.Drawing.Size(0, 0)
		Me.txtMarriedNames.AutoScrollMinSize = New System.Drawing.Size(0, 0)
		Me.txtMarriedNames.Location = New System.Drawing.Point(112, 176)
		Me.txtMarriedNames.Name = "txtMarriedNames"
		Me.txtMarriedNames.Size = New System.Drawing.Size(200, 20)
		Me.txtMarriedNames.TabIndex = 4
		Me.txtMarriedNames.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
		Me.txtMarriedNames.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
		'
		'UPersonView
		'
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.txtMarriedNames)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.txtPrefix)
		Me.Controls.Add(Me.txtSuffix)
		Me.Controls.Add(Me.btnFind)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnDelete)
		Me.Controls.Add(Me.txtRemarks)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.txtAltID)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.txtGiven)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.txtBirth)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.txtSurname)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.txtMarriage)
		Me.Controls.Add(Me.txtDeath)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.txtPersonID)
		Me.Controls.Add(Me.butReport)
		Me.Controls.Add(Me.btnCancel)
		Me.Name = "UPersonView"
		Me.Size = New System.Drawing.Size(668, 310)
		Me.ResumeLayout(False)

	End Sub
End Class
