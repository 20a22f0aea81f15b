' Copies one USCensusDetails_E record into the parameter collection of the shared command
' MCommon.gclsDAClooz.mcomCommand, so that the insert and the update can share one fill routine.
' Blank text fields are sent as database nulls, while the ID-style fields fall back to 0. The ID
' parameter goes first for an add and last for an update, so the collection's order differs
' between the two actions. The command must be set up before this call and executed by the caller
' afterwards. Nothing here clears the collection, so each call appends a full set of parameters.
Option Explicit On

Imports Clooz.frmMain.enmActionTypes
Partial Public Class CBLCensus

#Region " US Campaigns "

    'REV.1
    Public Sub USCensusDetailParametersFill_E2(ByVal Actiontype As frmMain.enmActionTypes, USCensus As USCensusDetails_E)
        'This sub fills the parameters which are in common of the insert and update
        'Check the action Type if it is to add or update
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' The ID parameter's name comes from MCommon.FieldNameToParamName rather than a
            ' literal. It is added here, ahead of every other parameter, only for atAdd. Any other
            ' action type besides atAdd and atUpdate gets no ID parameter at all.
            If Actiontype = atAdd Then .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)

            ' For the ID-style fields, a value equal to Nothing (the type's default, such as 0 for
            ' a number) is sent as 0 rather than DBNull. These columns therefore never receive a
            ' null from this routine. For example, an unset PersonID goes out as 0.
            .Add("@PersonID", IIf(USCensus.PersonID = Nothing, 0, USCensus.PersonID))
            .Add("@DocumentID", IIf(USCensus.DocumentID = Nothing, 0, USCensus.DocumentID))
            .Add("@BusinesslinkedID", IIf(USCensus.BusinessLinkedID = Nothing, 0, USCensus.BusinessLinkedID))
            ' VB string equality treats Nothing and "" as equal, so both a missing and an empty
            ' Page become DBNull.Value. Any other text, for example "12", passes through
            ' unchanged. IIf evaluates both branches and returns Object, which is harmless here
            ' because each branch is a plain value.
            .Add("@Page", IIf(USCensus.Page = vbNullString, DBNull.Value, USCensus.Page))
            .Add("@Day", IIf(USCensus.Day = vbNullString, DBNull.Value, USCensus.Day))
            ' MonthID follows the numeric rule rather than the text rule, so a blank month is
            ' stored as 0 while the neighbouring Day and Year text fields are stored as null.
            .Add("@MonthID", IIf(USCensus.MonthID = Nothing, 0, USCensus.MonthID))
            .Add("@Year", IIf(USCensus.Year = vbNullString, DBNull.Value, USCensus.Year))
            .Add("@LineNo", IIf(USCensus.LineNo = vbNullString, DBNull.Value, USCensus.LineNo))
            .Add("@SurnameID", IIf(USCensus.SurnameID = Nothing, 0, USCensus.SurnameID))
            .Add("@GivenID", IIf(USCensus.GivenID = Nothing, 0, USCensus.GivenID))
            .Add("@Remarks", IIf(USCensus.Remarks = vbNullString, DBNull.Value, USCensus.Remarks))
            .Add("@BusinessID", IIf(USCensus.BusinessID = Nothing, 0, USCensus.BusinessID))
            .Add("@Capital", IIf(USCensus.Capital = vbNullString, DBNull.Value, USCensus.Capital))
            .Add("@Employed", IIf(USCensus.Employed = vbNullString, DBNull.Value, USCensus.Employed))
            .Add("@Male", IIf(USCensus.Male = vbNullString, DBNull.Value, USCensus.Male))
            .Add("@Female", IIf(USCensus.Female = vbNullString, DBNull.Value, USCensus.Female))
            .Add("@Children", IIf(USCensus.Children = vbNullString, DBNull.Value, USCensus.Children))
            ' The same empty-to-DBNull rule is applied to every text field from here down to
            ' Company. A field left blank on the form is therefore stored as a database null, not
            ' as an empty string.
            .Add("@MayNov", IIf(USCensus.MayNov = vbNullString, DBNull.Value, USCensus.MayNov))
            .Add("@NovMay", IIf(USCensus.NovMay = vbNullString, DBNull.Value, USCensus.NovMay))
            .Add("@Mechanic", IIf(USCensus.Mechanic = vbNullString, DBNull.Value, USCensus.Mechanic))
            .Add("@SkilledLabor", IIf(USCensus.SkilledLabor = vbNullString, DBNull.Value, USCensus.SkilledLabor))
            .Add("@Laborer", IIf(USCensus.Laborer = vbNullString, DBNull.Value, USCensus.Laborer))
            .Add("@TotalWages", IIf(USCensus.TotalWages = vbNullString, DBNull.Value, USCensus.TotalWages))
            .Add("@FullTime", IIf(USCensus.FullTime = vbNullString, DBNull.Value, USCensus.FullTime))
            .Add("@Time34", IIf(USCensus.Time34 = vbNullString, DBNull.Value, USCensus.Time34))
            .Add("@Time12", IIf(USCensus.Time12 = vbNullString, DBNull.Value, USCensus.Time12))
            .Add("@Time14", IIf(USCensus.Time14 = vbNullString, DBNull.Value, USCensus.Time14))
            .Add("@Idle", IIf(USCensus.Idle = vbNullString, DBNull.Value, USCensus.Idle))
            .Add("@ValueMaterial", IIf(USCensus.ValueMaterial = vbNullString, DBNull.Value, USCensus.ValueMaterial))
            .Add("@ValueProduct", IIf(USCensus.ValueProduct = vbNullString, DBNull.Value, USCensus.ValueProduct))
            .Add("@RiverStream", IIf(USCensus.RiverStream = vbNullString, DBNull.Value, USCensus.RiverStream))
            .Add("@HeightFall", IIf(USCensus.HeightFall = vbNullString, DBNull.Value, USCensus.HeightFall))
            .Add("@WheelsNo", IIf(USCensus.WheelsNo = vbNullString, DBNull.Value, USCensus.WheelsNo))
            .Add("@Kind", IIf(USCensus.Kind = vbNullString, DBNull.Value, USCensus.Kind))
            .Add("@Breadth", IIf(USCensus.Breadth = vbNullString, DBNull.Value, USCensus.Breadth))
            .Add("@Revolutions", IIf(USCensus.Revolutions = vbNullString, DBNull.Value, USCensus.Revolutions))
            .Add("@HorsePowerWater", IIf(USCensus.HorsePowerWater = vbNullString, DBNull.Value, USCensus.HorsePowerWater))
            .Add("@BoilersNo", IIf(USCensus.BoilersNo = vbNullString, DBNull.Value, USCensus.BoilersNo))
            .Add("@EnginesNo", IIf(USCensus.EnginesNo = vbNullString, DBNull.Value, USCensus.EnginesNo))
            .Add("@HorsePowerSteam", IIf(USCensus.HorsePowerSteam = vbNullString, DBNull.Value, USCensus.HorsePowerSteam))
            .Add("@SewingMach", IIf(USCensus.SewingMach = vbNullString, DBNull.Value, USCensus.SewingMach))
            .Add("@PeggingMach", IIf(USCensus.PeggingMach = vbNullString, DBNull.Value, USCensus.PeggingMach))
            .Add("@ScrewingMach", IIf(USCensus.ScrewingMach = vbNullString, DBNull.Value, USCensus.ScrewingMach))
            .Add("@SidesSoleLeather", IIf(USCensus.SidesSoleLeather = vbNullString, DBNull.Value, USCensus.SidesSoleLeather))
            .Add("@SidesUpperLeather", IIf(USCensus.SidesUpperLeather = vbNullString, DBNull.Value, USCensus.SidesUpperLeather))
            .Add("@OtherLeather", IIf(USCensus.OtherLeather = vbNullString, DBNull.Value, USCensus.OtherLeather))
            .Add("@ValueMachinesMat", IIf(USCensus.ValueMachinesMat = vbNullString, DBNull.Value, USCensus.ValueMachinesMat))
            ' Totals such as this one are taken as given from the record. Nothing in this routine
            ' sums the individual machine or material values to check them.
            .Add("@TotalValueMachinesMat", IIf(USCensus.TotalValueMachinesMat = vbNullString, DBNull.Value, USCensus.TotalValueMachinesMat))
            .Add("@BootsPair", IIf(USCensus.BootsPair = vbNullString, DBNull.Value, USCensus.BootsPair))
            .Add("@BootsValue", IIf(USCensus.BootsValue = vbNullString, DBNull.Value, USCensus.BootsValue))
            .Add("@ShoesPair", IIf(USCensus.ShoesPair = vbNullString, DBNull.Value, USCensus.ShoesPair))
            .Add("@ShoesValue", IIf(USCensus.ShoesValue = vbNullString, DBNull.Value, USCensus.ShoesValue))
            .Add("@AllOtherProducts", IIf(USCensus.AllOtherProducts = vbNullString, DBNull.Value, USCensus.AllOtherProducts))
            .Add("@TotalValueProducts", IIf(USCensus.TotalValueProducts = vbNullString, DBNull.Value, USCensus.TotalValueProducts))
            .Add("@BarkHemlock", IIf(USCensus.BarkHemlock = vbNullString, DBNull.Value, USCensus.BarkHemlock))
            .Add("@SourcesHemlock", IIf(USCensus.SourcesHemlock = vbNullString, DBNull.Value, USCensus.SourcesHemlock))
            .Add("@BarkOak", IIf(USCensus.BarkOak = vbNullString, DBNull.Value, USCensus.BarkOak))
            .Add("@SourcesOak", IIf(USCensus.SourcesOak = vbNullString, DBNull.Value, USCensus.SourcesOak))
            .Add("@Hides", IIf(USCensus.Hides = vbNullString, DBNull.Value, USCensus.Hides))
            .Add("@SkinsTanningMat", IIf(USCensus.SkinsTanningMat = vbNullString, DBNull.Value, USCensus.SkinsTanningMat))
            .Add("@TotalValueTanningMat", IIf(USCensus.TotalValueTanningMat = vbNullString, DBNull.Value, USCensus.TotalValueTanningMat))
            .Add("@SidesLeatherTanningProd", IIf(USCensus.SidesLeatherTanningProd = vbNullString, DBNull.Value, USCensus.SidesLeatherTanningProd))
            .Add("@SkinsTanningProd", IIf(USCensus.SkinsTanningProd = vbNullString, DBNull.Value, USCensus.SkinsTanningProd))
            .Add("@TotalValueTanningProd", IIf(USCensus.TotalValueTanningProd = vbNullString, DBNull.Value, USCensus.TotalValueTanningProd))
            ' The order of these Add calls fixes the order of the parameters in the collection. If
            ' the command matches parameters by position rather than by name, inserting or moving
            ' a line requires the same change in the statement's placeholder list.
            .Add("@SidesLeatherCurringMat", IIf(USCensus.SidesLeatherCurringMat = vbNullString, DBNull.Value, USCensus.SidesLeatherCurringMat))
            .Add("@SkinsCurringMat", IIf(USCensus.SkinsCurringMat = vbNullString, DBNull.Value, USCensus.SkinsCurringMat))
            .Add("@GallonsOil", IIf(USCensus.GallonsOil = vbNullString, DBNull.Value, USCensus.GallonsOil))
            .Add("@TotalValueCurringMat", IIf(USCensus.TotalValueCurringMat = vbNullString, DBNull.Value, USCensus.TotalValueCurringMat))
            .Add("@SidesLeatherCurringProd", IIf(USCensus.SidesLeatherCurringProd = vbNullString, DBNull.Value, USCensus.SidesLeatherCurringProd))
            .Add("@SkinsCurringProd", IIf(USCensus.SkinsCurringProd = vbNullString, DBNull.Value, USCensus.SkinsCurringProd))
            .Add("@TotalValueCurringProd", IIf(USCensus.TotalValueCurringProd = vbNullString, DBNull.Value, USCensus.TotalValueCurringProd))
            ' UpdateDate and UpdatedBy skip the null mapping and are passed exactly as the record
            ' holds them. The caller must set them before this routine is called.
            .Add("@UpdateDate", USCensus.UpdateDate)
            .Add("@UpdatedBy", USCensus.UpdatedBy)
            ' Company comes after the audit fields, so it lands near the end of the collection.
            ' That placement matters if the statement's parameters are matched by position.
            .Add("@Company", IIf(USCensus.Company = vbNullString, DBNull.Value, USCensus.Company))
            ' For atUpdate the ID is appended last, after every data column. This suits a
            ' statement whose key appears in its final clause. Calling with atAdd never reaches
            ' this branch, so the ID is never added twice.
            If Actiontype = atUpdate Then .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
        End With
    End Sub

#End Region
End Class
