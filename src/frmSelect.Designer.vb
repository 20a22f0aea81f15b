<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelect
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents radPicture As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents radWebsite As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents radDocument As Janus.Windows.EditControls.UIRadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSelect))
        Me.radPicture = New Janus.Windows.EditControls.UIRadioButton
        Me.radWebsite = New Janus.Windows.EditControls.UIRadioButton
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New Janus.Windows.EditControls.UIButton
        Me.btnCancel = New Janus.Windows.EditControls.UIButton
        Me.radDocument = New Janus.Windows.EditControls.UIRadioButton
        Me.SuspendLayout()
        '
        'radPicture
        '
        Me.radPicture.Location = New System.Drawing.Point(16, 8)
        Me.radPicture.Name = "radPicture"
        Me.radPicture.Size = New System.Drawing.Size(104, 16)
        Me.radPicture.TabIndex = 0
        Me.radPicture.Text = "Picture"
        Me.radPicture.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'radWebsite
        '
        Me.radWebsite.Location = New System.Drawing.Point(16, 56)
        Me.radWebsite.Name = "radWebsite"
        Me.radWebsite.Size = New System.Drawing.Size(96, 16)
        Me.radWebsite.TabIndex = 1
        Me.radWebsite.Text = "Website"
        Me.radWebsite.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(144, 24)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(56, 24)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(144, 56)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'radDocument
        '
        Me.radDocument.Location = New System.Drawing.Point(16, 32)
        Me.radDocument.Name = "radDocument"
        Me.radDocument.Size = New System.Drawing.Size(96, 16)
        Me.radDocument.TabIndex = 1
        Me.radDocument.Text = "Document"
        Me.radDocument.VisualStyle = Janus.Windows.UI.VisualStyle.Office2003
        '
        'frmSelect
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(208, 87)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.radPicture)
        Me.Controls.Add(Me.radWebsite)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.radDocument)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelect"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please select link type"
        Me.ResumeLayout(False)

    End Sub

End Class
