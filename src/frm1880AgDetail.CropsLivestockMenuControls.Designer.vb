Partial Class frm1880AgDetail
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnCancel As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtEstValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherUnimproved As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBeesHoney As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtForestProdValue As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSorghumMol As Janus.Windows.GridEX.EditControls.EditBox

    Friend WithEvents txtSorghumSugar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFlaxAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHopsAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txthempAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCloverSeed As Janus.Windows.GridEX.EditControls.EditBox

    Friend WithEvents txtValueOrchardProd As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBWBush As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBarleyBush As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSweetPotAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIrishPotAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTobaccoAcr As Janus.Windows.GridEX.EditControls.EditBox

    Friend WithEvents txtValueProduce As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBroomAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOatsBush As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtICBush As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRyeAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWheatAcres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOnhand As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtOtherCattle As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWorkOxes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMilchCows As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtFarm As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtTilled As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtImplement As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMules As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSlaughteredSheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents lblNeatCattle As System.Windows.Forms.Label
    Friend WithEvents lblMovement1 As System.Windows.Forms.Label
    Friend WithEvents lblMovement2 As System.Windows.Forms.Label
    Friend WithEvents lblClip As System.Windows.Forms.Label
    Friend WithEvents lblEgg As System.Windows.Forms.Label
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents cmsCombos As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiListEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents chkRentMoney As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRentShares As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtOtherImpr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtWeeksHired As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCalvesDrop As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCalvesPurchased As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSold As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtLambsDrop As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSoldSheep As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSlaught As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtKilledByDogs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDiedDisease As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtDiedWeather As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBarleyacres As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSorghumAcr As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMapleMolasses As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMapleSugar As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtBroomlbs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtHopslbs As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtIrishPotbush As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtSwetPotbush As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtVineyardsGrapes As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtvineyardsWine As Janus.Windows.GridEX.EditControls.EditBox
End Class
