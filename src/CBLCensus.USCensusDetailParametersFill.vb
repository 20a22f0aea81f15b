' Fills the parameter collection of a shared command with every column of one US census record, so
' that the same record can be inserted or updated. The single method reads each property of the
' census details it is given. It turns values equal to their type's default into DBNull, 0 or
' False, and appends one parameter per column, with each name passed through FieldNameToParamName.
' The collection belongs to MCommon.gclsDAClooz.mcomCommand, so the caller prepares that command
' and runs it afterwards. The action type only decides whether ID is added, and whether it goes
' first or last.
Partial Public Class CBLCensus

    '===============================================================================
    'Name         USCensusDetailParametersFill
    'Description  Collect all census detail values into Insert or Update Query parameters
    'Parameters:
    '             Actiontype -   Action type
    '             USCensus   -   Census details to be saved
    '===============================================================================
    Public Sub USCensusDetailParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As USCensusDetails)
        ' Every Add below appends to the shared command's collection and nothing is cleared here.
        ' Any parameters left from an earlier call stay ahead of these, so the caller must start
        ' from an empty collection or the list will not line up with the statement.
        With MCommon.gclsDAClooz.mcomCommand.Parameters
            ' For an add, ID is the first parameter; for an update it is appended last, at the end
            ' of the method. Any other action type gets no ID parameter at all, so a statement
            ' that expects one would be short by one value.
            If Actiontype = frmMain.enmActionTypes.atAdd Then
                .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
            End If
            ' PersonID and DocumentID are passed as they stand, with no default-to-DBNull mapping.
            ' A zero or empty value here reaches the database unchanged rather than as NULL.
            .Add(MCommon.FieldNameToParamName("PersonID"), USCensus.PersonID)
            .Add(MCommon.FieldNameToParamName("DocumentID"), USCensus.DocumentID)
            ' In Visual Basic, "= Nothing" compares the property with its type's default value: 0
            ' for numbers, False for Boolean, and both Nothing and "" for strings. So a real zero
            ' is stored as NULL: DocumentTypeID = 0 gives DBNull, and DocumentTypeID = 7 gives 7.
            ' IIf evaluates both branches and returns Object, which the parameter accepts as is.
            .Add(MCommon.FieldNameToParamName("DocumentTypeID"), IIf(USCensus.DocumentTypeID = Nothing, System.DBNull.Value, USCensus.DocumentTypeID))
            .Add(MCommon.FieldNameToParamName("Page"), IIf(USCensus.Page = Nothing, System.DBNull.Value, USCensus.Page))
            .Add(MCommon.FieldNameToParamName("Line"), IIf(USCensus.Line = Nothing, System.DBNull.Value, USCensus.Line))
            ' Day, Month and Year are mapped separately. A zero Day or Year becomes DBNull, while
            ' an empty Month is sent as 0 on the next line, so a record with no month keeps a zero
            ' in that column rather than NULL.
            .Add(MCommon.FieldNameToParamName("Day"), IIf(USCensus.Day = Nothing, System.DBNull.Value, USCensus.Day))
            .Add(MCommon.FieldNameToParamName("Month"), IIf(USCensus.Month = Nothing, 0, USCensus.Month))
            .Add(MCommon.FieldNameToParamName("Year"), IIf(USCensus.Year = Nothing, System.DBNull.Value, USCensus.Year))
            ' StreetID, SurnameID, OccupationID, CityID and ReligionID fall back to 0 instead of
            ' DBNull. An unset reference ID is therefore stored as 0, and readers of these columns
            ' must treat 0 as "none" rather than testing for NULL.
            .Add(MCommon.FieldNameToParamName("StreetID"), IIf(USCensus.StreetID = Nothing, 0, USCensus.StreetID))
            .Add(MCommon.FieldNameToParamName("DwellingNo"), IIf(USCensus.DwellingNo = Nothing, System.DBNull.Value, USCensus.DwellingNo))
            .Add(MCommon.FieldNameToParamName("FamilyNo"), IIf(USCensus.FamilyNo = Nothing, System.DBNull.Value, USCensus.FamilyNo))
            .Add(MCommon.FieldNameToParamName("SurnameID"), IIf(USCensus.SurnameID = Nothing, 0, USCensus.SurnameID))
            .Add(MCommon.FieldNameToParamName("GivenID"), IIf(USCensus.GivenID = Nothing, System.DBNull.Value, USCensus.GivenID))
            ' Age = 0 becomes DBNull by the rule above, so an age of zero cannot be stored through
            ' this method; it reads back as NULL.
            .Add(MCommon.FieldNameToParamName("Age"), IIf(USCensus.Age = Nothing, System.DBNull.Value, USCensus.Age))
            .Add(MCommon.FieldNameToParamName("MartialStatus"), IIf(USCensus.MartialStatus = Nothing, System.DBNull.Value, USCensus.MartialStatus))
            .Add(MCommon.FieldNameToParamName("OccupationID"), IIf(USCensus.OccupationID = Nothing, 0, USCensus.OccupationID))
            .Add(MCommon.FieldNameToParamName("CityID"), IIf(USCensus.CityID = Nothing, 0, USCensus.CityID))
            ' For string fields such as Remarks, both a Nothing reference and an empty string
            ' match "= Nothing", so either one is stored as NULL rather than as an empty string.
            .Add(MCommon.FieldNameToParamName("Remarks"), IIf(USCensus.Remarks = Nothing, System.DBNull.Value, USCensus.Remarks))
            .Add(MCommon.FieldNameToParamName("Nationality"), IIf(USCensus.Nationality = Nothing, System.DBNull.Value, USCensus.Nationality))
            .Add(MCommon.FieldNameToParamName("ReligionID"), IIf(USCensus.ReligionID = Nothing, 0, USCensus.ReligionID))
            .Add(MCommon.FieldNameToParamName("Disability"), IIf(USCensus.Disability = Nothing, System.DBNull.Value, USCensus.Disability))
            .Add(MCommon.FieldNameToParamName("BirthPlace"), IIf(USCensus.BirthPlace = Nothing, System.DBNull.Value, USCensus.BirthPlace))
            .Add(MCommon.FieldNameToParamName("Relationship"), IIf(USCensus.Relationship = Nothing, System.DBNull.Value, USCensus.Relationship))
            .Add(MCommon.FieldNameToParamName("EmplType"), IIf(USCensus.EmplType = Nothing, System.DBNull.Value, USCensus.EmplType))
            ' UpdateDate and UpdatedBy are passed unconditionally, so whatever the caller put in
            ' these properties is written for both insert and update.
            .Add(MCommon.FieldNameToParamName("UpdateDate"), USCensus.UpdateDate)
            .Add(MCommon.FieldNameToParamName("UpdatedBy"), USCensus.UpdatedBy)
            ' From here the parameter names come from PFL_US_CENSUS_ constants instead of literal
            ' field names. They still go through FieldNameToParamName, so renaming a column means
            ' changing the constant, not this line.
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALES16ANDOVER), IIf(USCensus.Males16andOver = Nothing, System.DBNull.Value, USCensus.Males16andOver))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESUNDER16), IIf(USCensus.MalesUnder16 = Nothing, System.DBNull.Value, USCensus.MalesUnder16))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALES), IIf(USCensus.Females = Nothing, System.DBNull.Value, USCensus.Females))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_ALLOTHER), IIf(USCensus.AllOther = Nothing, System.DBNull.Value, USCensus.AllOther))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_SLAVES), IIf(USCensus.Slaves = Nothing, System.DBNull.Value, USCensus.Slaves))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESUNDER10), IIf(USCensus.Males_Under10 = Nothing, System.DBNull.Value, USCensus.Males_Under10))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALES1016), IIf(USCensus.Males_Under1016 = Nothing, System.DBNull.Value, USCensus.Males_Under1016))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALES1626), IIf(USCensus.Males_Under1626 = Nothing, System.DBNull.Value, USCensus.Males_Under1626))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALES2645), IIf(USCensus.Males_Under2645 = Nothing, System.DBNull.Value, USCensus.Males_Under2645))
            ' Males_Over45 is the one count in this block passed without the DBNull mapping. A
            ' zero here is stored as 0, while a zero in the neighbouring counts is stored as NULL.
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESOVER45), USCensus.Males_Over45)
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_UNDER14), IIf(USCensus.MaleSlaves_Under14 = Nothing, System.DBNull.Value, USCensus.MaleSlaves_Under14))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_1426), IIf(USCensus.MaleSlaves_1426 = Nothing, System.DBNull.Value, USCensus.MaleSlaves_1426))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_2645), IIf(USCensus.MaleSlaves_2645 = Nothing, System.DBNull.Value, USCensus.MaleSlaves_2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_OVER45), IIf(USCensus.MaleSlaves_Over45 = Nothing, System.DBNull.Value, USCensus.MaleSlaves_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALESUNDER10), IIf(USCensus.Females_Under10 = Nothing, System.DBNull.Value, USCensus.Females_Under10))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALES1016), IIf(USCensus.Females_Under1016 = Nothing, System.DBNull.Value, USCensus.Females_Under1016))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALES1626), IIf(USCensus.Females_Under1626 = Nothing, System.DBNull.Value, USCensus.Females_Under1626))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALES2645), IIf(USCensus.Females_Under2645 = Nothing, System.DBNull.Value, USCensus.Females_Under2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALESOVER45), IIf(USCensus.Females_Over45 = Nothing, System.DBNull.Value, USCensus.Females_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_UNDER14), IIf(USCensus.FemaleSlaves_Under14 = Nothing, System.DBNull.Value, USCensus.FemaleSlaves_Under14))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_1426), IIf(USCensus.FemaleSlaves_1426 = Nothing, System.DBNull.Value, USCensus.FemaleSlaves_1426))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_2645), IIf(USCensus.FemaleSlaves_2645 = Nothing, System.DBNull.Value, USCensus.FemaleSlaves_2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_OVER45), IIf(USCensus.FemaleSlaves_Over45 = Nothing, System.DBNull.Value, USCensus.FemaleSlaves_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_UNDER14), IIf(USCensus.FreeColoredMales_Under14 = Nothing, System.DBNull.Value, USCensus.FreeColoredMales_Under14))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_1426), IIf(USCensus.FreeColoredMales_1426 = Nothing, System.DBNull.Value, USCensus.FreeColoredMales_1426))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_2645), IIf(USCensus.FreeColoredMales_2645 = Nothing, System.DBNull.Value, USCensus.FreeColoredMales_2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_OVER45), IIf(USCensus.FreeColoredMales_Over45 = Nothing, System.DBNull.Value, USCensus.FreeColoredMales_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER14), IIf(USCensus.FreeColoredFemales_Under14 = Nothing, System.DBNull.Value, USCensus.FreeColoredFemales_Under14))
            ' Here the constant names contain UNDER1426 and UNDER2645 while the properties are
            ' FreeColoredFemales_1426 and _2645. Each constant is paired with the property on the
            ' same line, and the names are used as they stand.
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER1426), IIf(USCensus.FreeColoredFemales_1426 = Nothing, System.DBNull.Value, USCensus.FreeColoredFemales_1426))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER2645), IIf(USCensus.FreeColoredFemales_2645 = Nothing, System.DBNull.Value, USCensus.FreeColoredFemales_2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_OVER45), IIf(USCensus.FreeColoredFemales_Over45 = Nothing, System.DBNull.Value, USCensus.FreeColoredFemales_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_UNDER10), IIf(USCensus.FreeWhiteMales_Under10 = Nothing, System.DBNull.Value, USCensus.FreeWhiteMales_Under10))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_1016), IIf(USCensus.FreeWhiteMales_1016 = Nothing, System.DBNull.Value, USCensus.FreeWhiteMales_1016))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_1618), IIf(USCensus.FreeWhiteMales_1618 = Nothing, System.DBNull.Value, USCensus.FreeWhiteMales_1618))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_1626), IIf(USCensus.FreeWhiteMales_1626 = Nothing, System.DBNull.Value, USCensus.FreeWhiteMales_1626))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_2645), IIf(USCensus.FreeWhiteMales_2645 = Nothing, System.DBNull.Value, USCensus.FreeWhiteMales_2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_OVER45), IIf(USCensus.FreeWhiteMales_Over45 = Nothing, System.DBNull.Value, USCensus.FreeWhiteMales_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_UNDER10), IIf(USCensus.FreeWhiteFemales_Under10 = Nothing, System.DBNull.Value, USCensus.FreeWhiteFemales_Under10))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_1016), IIf(USCensus.FreeWhiteFemales_1016 = Nothing, System.DBNull.Value, USCensus.FreeWhiteFemales_1016))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_1626), IIf(USCensus.FreeWhiteFemales_1626 = Nothing, System.DBNull.Value, USCensus.FreeWhiteFemales_1626))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_2645), IIf(USCensus.FreeWhiteFemales_2645 = Nothing, System.DBNull.Value, USCensus.FreeWhiteFemales_2645))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_OVER45), IIf(USCensus.FreeWhiteFemales_Over45 = Nothing, System.DBNull.Value, USCensus.FreeWhiteFemales_Over45))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FOREIGNERSNOTNATURALIZED), IIf(USCensus.ForeignersNotNaturalized = Nothing, System.DBNull.Value, USCensus.ForeignersNotNaturalized))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_AGRICULTURAL), IIf(USCensus.Agriculture = Nothing, System.DBNull.Value, USCensus.Agriculture))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_COMMERCE), IIf(USCensus.Commerce = Nothing, System.DBNull.Value, USCensus.Commerce))
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_MANUFACTURES), IIf(USCensus.Manufactures = Nothing, System.DBNull.Value, USCensus.Manufactures))
            ' Dw uses a constant for its parameter name but Fam on the next line uses the literal
            ' "Fam". Both forms resolve through FieldNameToParamName, so the mix does not change
            ' how either is bound.
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_DW), IIf(USCensus.Dw = Nothing, System.DBNull.Value, USCensus.Dw))
            .Add(MCommon.FieldNameToParamName("Fam"), IIf(USCensus.Fam = Nothing, System.DBNull.Value, USCensus.Fam))
            .Add(MCommon.FieldNameToParamName("RealEstate"), IIf(USCensus.RealEstate = Nothing, System.DBNull.Value, USCensus.RealEstate))
            ' For School, ReadWrite and Married the fallback is False. For a plain Boolean
            ' property the result equals the property either way (False stays False, True stays
            ' True), so these columns always receive a Boolean and never DBNull.
            .Add(MCommon.FieldNameToParamName("School"), IIf(USCensus.School = Nothing, False, USCensus.School))
            .Add(MCommon.FieldNameToParamName("ReadWrite"), IIf(USCensus.ReadWrite = Nothing, False, USCensus.ReadWrite))
            ' Status, Sex and Color keep the DBNull mapping, so an empty or default value for any
            ' of them is stored as NULL.
            .Add(MCommon.FieldNameToParamName("Status"), IIf(USCensus.Status = Nothing, System.DBNull.Value, USCensus.Status))
            .Add(MCommon.FieldNameToParamName("Married"), IIf(USCensus.Married = Nothing, False, USCensus.Married))
            .Add(MCommon.FieldNameToParamName("Sex"), IIf(USCensus.Sex = Nothing, System.DBNull.Value, USCensus.Sex))
            .Add(MCommon.FieldNameToParamName("Color"), IIf(USCensus.Color = Nothing, System.DBNull.Value, USCensus.Color))
            ' PersonalEstate is the last data column. Its position matters for an update, because
            ' ID is appended after it and the order of Add calls is the order of the parameters in
            ' the collection.
            .Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PERSONALESTATE), IIf(USCensus.PersonalEstate = Nothing, System.DBNull.Value, USCensus.PersonalEstate))
            If Actiontype = frmMain.enmActionTypes.atUpdate Then
                .Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
            End If
        End With
    End Sub

End Class
