<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AppUpdaterView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AppUpdaterView))
        Me.UpdateDisplay1 = New Kjs.AppLife.Update.Controller.UpdateDisplay()
        Me.CloozUpdateController = New Kjs.AppLife.Update.Controller.UpdateController(Me.components)
        CType(Me.UpdateDisplay1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UpdateDisplay1
        '
        Me.UpdateDisplay1.ApplicationName = "Clooz"
        Me.UpdateDisplay1.AutoHideDelaySeconds = 10
        Me.UpdateDisplay1.DisplayMode = Kjs.AppLife.Update.Controller.ControllerDisplayMode.AsNeeded
        Me.UpdateDisplay1.Location = New System.Drawing.Point(0, 0)
        Me.UpdateDisplay1.Margin = New System.Windows.Forms.Padding(0)
        Me.UpdateDisplay1.Name = "UpdateDisplay1"
        Me.UpdateDisplay1.NoUpdateCustomText = Nothing
        Me.UpdateDisplay1.NoUpdateImageLarge = CType(resources.GetObject("UpdateDisplay1.NoUpdateImageLarge"), System.Drawing.Image)
        Me.UpdateDisplay1.NoUpdateImageSmall = CType(resources.GetObject("UpdateDisplay1.NoUpdateImageSmall"), System.Drawing.Image)
        Me.UpdateDisplay1.Padding = New System.Windows.Forms.Padding(0)
        Me.UpdateDisplay1.ReadyToApplyCustomText = Nothing
        Me.UpdateDisplay1.ReadyToApplyImageLarge = CType(resources.GetObject("UpdateDisplay1.ReadyToApplyImageLarge"), System.Drawing.Image)
        Me.UpdateDisplay1.ReadyToApplyImageSmall = CType(resources.GetObject("UpdateDisplay1.ReadyToApplyImageSmall"), System.Drawing.Image)
        Me.UpdateDisplay1.Size = New System.Drawing.Size(106, 18)
        Me.UpdateDisplay1.SummaryCustomHtml = Nothing
        Me.UpdateDisplay1.SummaryCustomText = Nothing
        Me.UpdateDisplay1.TabIndex = 0
        Me.UpdateDisplay1.TabStop = False
        Me.UpdateDisplay1.UpdateController = Me.CloozUpdateController
        '
        'CloozUpdateController
        '
        Me.CloozUpdateController.ApplicationId = New System.Guid("00000000-0000-0000-0000-000000000000")
        Me.CloozUpdateController.BypassProxyOnLocal = True
        Me.CloozUpdateController.ElevationType = Kjs.AppLife.Update.Controller.UpdateElevationType.FullTrust
        Me.CloozUpdateController.EnableAutoChaining = True
        Me.CloozUpdateController.PublicKeyToken = resources.GetString("CloozUpdateController.PublicKeyToken")
        Me.CloozUpdateController.UpdateLocation = "http://updates.example/updates"
        Me.CloozUpdateController.UseHostAssemblyVersion = True
        '
        'AppUpdaterView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.UpdateDisplay1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "AppUpdaterView"
        Me.Size = New System.Drawing.Size(106, 18)
        CType(Me.UpdateDisplay1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UpdateDisplay1 As Kjs.AppLife.Update.Controller.UpdateDisplay
    Private WithEvents CloozUpdateController As Kjs.AppLife.Update.Controller.UpdateController

End Class
