''' <summary>
''' Checks the licence gate: the serial check refuses an empty and an invented serial. With such a
''' serial stored through SetSerial, CheckLegality answers one dialog, returns False and records
''' whether the serial was missing or invalid.
''' </summary>
Public Class LicenceTests

    Private Sub SetSerial(ByVal strSerial As String)
        TestEnv.Init()
        MSettings.ghtSettings = MSettings.SettingsGet()
        MSettings.ghtSettings("Serial Number") = strSerial
        MSettings.SettingsSave(MSettings.ghtSettings)
    End Sub

    <Fact>
    Public Sub GateRefusesEmptyAndInventedSerials()
        Assert.False(ValidateRegCode(""))
        Assert.False(cSerial.ValidateRegCode("CLZ3-0412-2611-AB"))
    End Sub

    <Theory>
    <InlineData("")>
    <InlineData("A1204X1509Y27ZZ")>
    Public Sub CheckLegalityShowsTheLicenceDialogAndEnds(ByVal strSerial As String)
        SetSerial(strSerial)
        Dim blnLegal As Boolean = True
        Dim dialogs = TestEnv.AnswerDialogs(Sub() blnLegal = CheckLegality())
        Assert.False(blnLegal)
        Assert.Single(dialogs)
        ' An empty serial counts as not found, and any other refused serial counts as invalid.
        Assert.Equal(If(strSerial = "", frmDemo.CheckActionType.NotFound, frmDemo.CheckActionType.Invalid), gblnSerialMode)
        ' The stored serial is left as it was.
        Assert.Equal(strSerial, CStr(MSettings.SettingsGet()("Serial Number")))
    End Sub
End Class
