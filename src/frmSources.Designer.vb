<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSources
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents radBook As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radCertificate As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radDocument As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radImage As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radWeb As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radRegister As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radNewspaper As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radJournal As Janus.Windows.EditControls.UIRadioButton
   Friend WithEvents btnCreate As Janus.Windows.EditControls.UIButton
   Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSources))
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label2 = New System.Windows.Forms.Label
      Me.radBook = New Janus.Windows.EditControls.UIRadioButton
      Me.radCertificate = New Janus.Windows.EditControls.UIRadioButton
      Me.radDocument = New Janus.Windows.EditControls.UIRadioButton
      Me.radImage = New Janus.Windows.EditControls.UIRadioButton
      Me.radWeb = New Janus.Windows.EditControls.UIRadioButton
      Me.radRegister = New Janus.Windows.EditControls.UIRadioButton
      Me.radNewspaper = New Janus.Windows.EditControls.UIRadioButton
      Me.radJournal = New Janus.Windows.EditControls.UIRadioButton
      Me.btnCreate = New Janus.Windows.EditControls.UIButton
      Me.btnCancel = New Janus.Windows.EditControls.UIButton
      Me.SuspendLayout()
      '
      'Label1
      '
      Me.Label1.Location = New System.Drawing.Point(8, 0)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(280, 64)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = resources.GetString("Label1.Text")
      '
      'Label2
      '
      Me.Label2.Location = New System.Drawing.Point(8, 72)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(280, 56)
      Me.Label2.TabIndex = 1
      Me.Label2.Text = resources.GetString("Label2.Text")
      '
      'radBook
      '
      Me.radBook.Checked = True
      Me.radBook.Location = New System.Drawing.Point(32, 136)
      Me.radBook.Name = "radBook"
      Me.radBook.Size = New System.Drawing.Size(104, 23)
      Me.radBook.TabIndex = 0
      Me.radBook.Text = "&Book"
      Me.radBook.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radCertificate
      '
      Me.radCertificate.Location = New System.Drawing.Point(32, 160)
      Me.radCertificate.Name = "radCertificate"
      Me.radCertificate.Size = New System.Drawing.Size(104, 23)
      Me.radCertificate.TabIndex = 1
      Me.radCertificate.TabStop = False
      Me.radCertificate.Text = "Cer&tificate"
      Me.radCertificate.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radDocument
      '
      Me.radDocument.Location = New System.Drawing.Point(32, 184)
      Me.radDocument.Name = "radDocument"
      Me.radDocument.Size = New System.Drawing.Size(104, 23)
      Me.radDocument.TabIndex = 2
      Me.radDocument.TabStop = False
      Me.radDocument.Text = "&Document"
      Me.radDocument.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radImage
      '
      Me.radImage.Location = New System.Drawing.Point(32, 208)
      Me.radImage.Name = "radImage"
      Me.radImage.Size = New System.Drawing.Size(104, 23)
      Me.radImage.TabIndex = 3
      Me.radImage.TabStop = False
      Me.radImage.Text = "&Image"
      Me.radImage.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radWeb
      '
      Me.radWeb.Location = New System.Drawing.Point(168, 208)
      Me.radWeb.Name = "radWeb"
      Me.radWeb.Size = New System.Drawing.Size(104, 23)
      Me.radWeb.TabIndex = 7
      Me.radWeb.TabStop = False
      Me.radWeb.Text = "&Web"
      Me.radWeb.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radRegister
      '
      Me.radRegister.Location = New System.Drawing.Point(168, 184)
      Me.radRegister.Name = "radRegister"
      Me.radRegister.Size = New System.Drawing.Size(104, 23)
      Me.radRegister.TabIndex = 6
      Me.radRegister.TabStop = False
      Me.radRegister.Text = "&Register "
      Me.radRegister.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radNewspaper
      '
      Me.radNewspaper.Location = New System.Drawing.Point(168, 160)
      Me.radNewspaper.Name = "radNewspaper"
      Me.radNewspaper.Size = New System.Drawing.Size(104, 23)
      Me.radNewspaper.TabIndex = 5
      Me.radNewspaper.TabStop = False
      Me.radNewspaper.Text = "&Newspaper"
      Me.radNewspaper.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'radJournal
      '
      Me.radJournal.Location = New System.Drawing.Point(168, 136)
      Me.radJournal.Name = "radJournal"
      Me.radJournal.Size = New System.Drawing.Size(104, 23)
      Me.radJournal.TabIndex = 4
      Me.radJournal.TabStop = False
      Me.radJournal.Text = "&Journal"
      Me.radJournal.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
      '
      'btnCreate
      '
      Me.btnCreate.Location = New System.Drawing.Point(88, 248)
      Me.btnCreate.Name = "btnCreate"
      Me.btnCreate.Size = New System.Drawing.Size(88, 24)
      Me.btnCreate.TabIndex = 9
      Me.btnCreate.Text = "Create Source"
      '
      'btnCancel
      '
      Me.btnCancel.Location = New System.Drawing.Point(184, 248)
      Me.btnCancel.Name = "btnCancel"
      Me.btnCancel.Size = New System.Drawing.Size(88, 24)
      Me.btnCancel.TabIndex = 9
      Me.btnCancel.Text = "Cancel"
      '
      'frmSources
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(288, 284)
      Me.Controls.Add(Me.btnCreate)
      Me.Controls.Add(Me.radWeb)
      Me.Controls.Add(Me.radRegister)
      Me.Controls.Add(Me.radNewspaper)
      Me.Controls.Add(Me.radJournal)
      Me.Controls.Add(Me.radImage)
      Me.Controls.Add(Me.radDocument)
      Me.Controls.Add(Me.radCertificate)
      Me.Controls.Add(Me.radBook)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label1)
      Me.Controls.Add(Me.btnCancel)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.KeyPreview = True
      Me.Name = "frmSources"
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "Choose a Source Type"
      Me.ResumeLayout(False)
   End Sub
End Class
