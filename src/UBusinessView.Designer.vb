<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UBusinessView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAltID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBusinessName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDateOpened As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOwnerName As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDateClosed As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBusinessID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents btnFind As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnDelete As Janus.Windows.EditControls.UIButton
    Friend WithEvents butReport As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtRemarks = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtAltID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBusinessName = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDateOpened = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtOwnerName = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtDateClosed = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.txtBusinessID = New Janus.Windows.GridEX.EditControls.EditBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFind = New Janus.Windows.EditControls.UIButton()
        Me.btnOK = New Janus.Windows.EditControls.UIButton()
        Me.btnDelete = New Janus.Windows.EditControls.UIButton()
        Me.butReport = New Janus.Windows.EditControls.UIButton()
        Me.btnCancel = New Janus.Windows.EditControls.UIButton()
        Me.SuspendLayout()
        '
        'txtRemarks
        '
        Me.txtRemarks.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtRemarks.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtRemarks.Location = New System.Drawing.Point(128, 155)
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRemarks.Size = New System.Drawing.Size(488, 85)
        Me.txtRemarks.TabIndex = 6
        Me.txtRemarks.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtRemarks.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(64, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 20)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Remarks"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(40, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Alternate ID"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAltID
        '
        Me.txtAltID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtAltID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtAltID.Location = New System.Drawing.Point(128, 56)
        Me.txtAltID.Name = "txtAltID"
        Me.txtAltID.Size = New System.Drawing.Size(224, 20)
        Me.txtAltID.TabIndex = 1
        Me.txtAltID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtAltID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 114)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 32)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "Business/ Organization Name"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBusinessName
        '
        Me.txtBusinessName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBusinessName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBusinessName.Location = New System.Drawing.Point(128, 120)
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Size = New System.Drawing.Size(488, 20)
        Me.txtBusinessName.TabIndex = 5
        Me.txtBusinessName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBusinessName.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(368, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 24)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "Date Opened"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateOpened
        '
        Me.txtDateOpened.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDateOpened.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDateOpened.Location = New System.Drawing.Point(460, 56)
        Me.txtDateOpened.Name = "txtDateOpened"
        Me.txtDateOpened.Size = New System.Drawing.Size(156, 20)
        Me.txtDateOpened.TabIndex = 3
        Me.txtDateOpened.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDateOpened.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(40, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 20)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "Owner Name"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOwnerName
        '
        Me.txtOwnerName.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtOwnerName.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtOwnerName.Location = New System.Drawing.Point(128, 88)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(224, 20)
        Me.txtOwnerName.TabIndex = 2
        Me.txtOwnerName.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtOwnerName.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(361, 88)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "Date Closed"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDateClosed
        '
        Me.txtDateClosed.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtDateClosed.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtDateClosed.Location = New System.Drawing.Point(460, 88)
        Me.txtDateClosed.Name = "txtDateClosed"
        Me.txtDateClosed.Size = New System.Drawing.Size(156, 20)
        Me.txtDateClosed.TabIndex = 4
        Me.txtDateClosed.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtDateClosed.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'txtBusinessID
        '
        Me.txtBusinessID.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.txtBusinessID.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.txtBusinessID.BackColor = System.Drawing.SystemColors.Control
        Me.txtBusinessID.Enabled = False
        Me.txtBusinessID.Location = New System.Drawing.Point(128, 16)
        Me.txtBusinessID.Name = "txtBusinessID"
        Me.txtBusinessID.Size = New System.Drawing.Size(224, 20)
        Me.txtBusinessID.TabIndex = 50
        Me.txtBusinessID.TabStop = False
        Me.txtBusinessID.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.txtBusinessID.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(40, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Business ID"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnFind
        '
        Me.btnFind.Location = New System.Drawing.Point(456, 16)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(64, 24)
        Me.btnFind.TabIndex = 54
        Me.btnFind.Text = "&Find"
        Me.btnFind.Visible = False
        Me.btnFind.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(368, 16)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 24)
        Me.btnOK.TabIndex = 51
        Me.btnOK.Text = "O&K"
        Me.btnOK.Visible = False
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(552, 16)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(64, 24)
        Me.btnDelete.TabIndex = 53
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.Visible = False
        Me.btnDelete.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'butReport
        '
        Me.butReport.Location = New System.Drawing.Point(504, 16)
        Me.butReport.Name = "butReport"
        Me.butReport.Size = New System.Drawing.Size(64, 24)
        Me.butReport.TabIndex = 55
        Me.butReport.Text = "&Report"
        Me.butReport.Visible = False
        Me.butReport.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(408, 16)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(64, 24)
        Me.btnCancel.TabIndex = 52
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.Visible = False
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2010
        '
        'UBusinessView
        '
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.butReport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtAltID)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtBusinessName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDateOpened)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtOwnerName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDateClosed)
        Me.Controls.Add(Me.txtBusinessID)
        Me.Controls.Add(Me.Label2)
        Me.Name = "UBusinessView"
        Me.Size = New System.Drawing.Size(632, 256)
        Me.ResumeLayout(False)

    End Sub
End Class
