' Copies every field of one census detail record into the parameter collection of the shared
' command held by gclsDAClooz, ready for that command to write the record. Parameters are appended
' in one fixed sequence, with ID placed first for an add and last for an update. OleDb binds
' placeholders by position rather than by name, so that sequence, not the names, decides which
' column each value reaches. Most optional fields that equal their type's default are sent as
' DBNull, while Month and a few ID fields are sent as 0 instead.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class CBLCensus

#Region "Public Methods"
    ''' <summary>
    ''' Actiontype only decides where ID goes. atAdd puts it at the front and atUpdate puts it at
    ''' the end, and any other action type leaves ID out entirely. USCensus must not be Nothing,
    ''' because each of its properties is read without a check.
    ''' </summary>
    Public Sub USCensusDetailParametersFill_A(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As CBLCensus.USCensusDetails)
        ' cParams points at the live collection on the shared command, so every Add below changes
        ' that command directly. Nothing here clears the collection first, so the new parameters
        ' are appended after whatever it already holds, and the positions line up only if it
        ' starts out empty.
        Dim cParams As OleDbParameterCollection = gclsDAClooz.mcomCommand.Parameters

        ' For an add, ID takes the first position, ahead of PersonID, so the insert's first
        ' placeholder receives the record's key.
        If Actiontype = frmMain.enmActionTypes.atAdd Then
            cParams.Add(FieldNameToParamName("ID"), USCensus.ID)
        End If
        ' PersonID and DocumentID are passed through as they are, with no default-to-NULL mapping,
        ' so a value of 0 reaches the database as 0.
        cParams.Add(FieldNameToParamName("PersonID"), USCensus.PersonID)
        cParams.Add(FieldNameToParamName("DocumentID"), USCensus.DocumentID)
        ' This is the pattern used for most fields. IIf evaluates both branches and returns an
        ' Object. With Option Strict Off, comparing to Nothing tests against the default of the
        ' property's type, and for a numeric property that default is 0. So DocumentTypeID = 0
        ' sends DBNull, while DocumentTypeID = 4 sends 4.
        cParams.Add(FieldNameToParamName("DocumentTypeID"), IIf(USCensus.DocumentTypeID = Nothing, DBNull.Value, USCensus.DocumentTypeID))
        cParams.Add(FieldNameToParamName("Page"), IIf(USCensus.Page = Nothing, DBNull.Value, USCensus.Page))
        cParams.Add(FieldNameToParamName("Line"), IIf(USCensus.Line = Nothing, DBNull.Value, USCensus.Line))
        ' Page, Line, Day and Year each follow the same rule, so a 0 in any of them is stored as
        ' NULL rather than zero.
        cParams.Add(FieldNameToParamName("Day"), IIf(USCensus.Day = Nothing, DBNull.Value, USCensus.Day))
        ' Month differs from its neighbours: a default Month is sent as 0 rather than DBNull. For
        ' example, Month 0 stores 0 and Month 7 stores 7, while Day 0 on the line above stores
        ' NULL.
        cParams.Add(FieldNameToParamName("Month"), IIf(USCensus.Month = Nothing, 0, USCensus.Month))
        cParams.Add(FieldNameToParamName("Year"), IIf(USCensus.Year = Nothing, DBNull.Value, USCensus.Year))
        ' StreetID uses the 0 fallback as well, as do SurnameID, OccupationID, CityID and
        ' ReligionID further down. Each of these writes 0 in place of NULL when unset, whereas
        ' GivenID writes NULL.
        cParams.Add(FieldNameToParamName("StreetID"), IIf(USCensus.StreetID = Nothing, 0, USCensus.StreetID))
        cParams.Add(FieldNameToParamName("DwellingNo"), IIf(USCensus.DwellingNo = Nothing, DBNull.Value, USCensus.DwellingNo))
        cParams.Add(FieldNameToParamName("FamilyNo"), IIf(USCensus.FamilyNo = Nothing, DBNull.Value, USCensus.FamilyNo))
        ' SurnameID falls back to 0, but GivenID on the next line falls back to DBNull, so the two
        ' name references are stored differently when unset.
        cParams.Add(FieldNameToParamName("SurnameID"), IIf(USCensus.SurnameID = Nothing, 0, USCensus.SurnameID))
        cParams.Add(FieldNameToParamName("GivenID"), IIf(USCensus.GivenID = Nothing, DBNull.Value, USCensus.GivenID))
        ' An Age of 0 equals the numeric default, so it is stored as NULL, exactly like an age
        ' that was never entered.
        cParams.Add(FieldNameToParamName("Age"), IIf(USCensus.Age = Nothing, DBNull.Value, USCensus.Age))
        cParams.Add(FieldNameToParamName("MartialStatus"), IIf(USCensus.MartialStatus = Nothing, DBNull.Value, USCensus.MartialStatus))
        cParams.Add(FieldNameToParamName("OccupationID"), IIf(USCensus.OccupationID = Nothing, 0, USCensus.OccupationID))
        cParams.Add(FieldNameToParamName("CityID"), IIf(USCensus.CityID = Nothing, 0, USCensus.CityID))
        ' Remarks and the other text-like fields use the same comparison against Nothing, so an
        ' unset value becomes DBNull.
        cParams.Add(FieldNameToParamName("Remarks"), IIf(USCensus.Remarks = Nothing, DBNull.Value, USCensus.Remarks))

        ' This block of person attributes keeps the DBNull rule for every field except ReligionID,
        ' which falls back to 0. The fields must stay in this order to match the command's
        ' placeholders.
        cParams.Add(FieldNameToParamName("Nationality"), IIf(USCensus.Nationality = Nothing, DBNull.Value, USCensus.Nationality))
        cParams.Add(FieldNameToParamName("ReligionID"), IIf(USCensus.ReligionID = Nothing, 0, USCensus.ReligionID))
        cParams.Add(FieldNameToParamName("Disability"), IIf(USCensus.Disability = Nothing, DBNull.Value, USCensus.Disability))
        cParams.Add(FieldNameToParamName("BirthPlace"), IIf(USCensus.BirthPlace = Nothing, DBNull.Value, USCensus.BirthPlace))
        cParams.Add(FieldNameToParamName("Relationship"), IIf(USCensus.Relationship = Nothing, DBNull.Value, USCensus.Relationship))
        cParams.Add(FieldNameToParamName("EmplType"), IIf(USCensus.EmplType = Nothing, DBNull.Value, USCensus.EmplType))
        ' UpdateDate and UpdatedBy are always sent as they are. Whatever the caller stored,
        ' including a default value, reaches the database unchanged.
        cParams.Add(FieldNameToParamName("UpdateDate"), USCensus.UpdateDate)
        cParams.Add(FieldNameToParamName("UpdatedBy"), USCensus.UpdatedBy)

        ' From here on, parameter names come from PFL_US_CENSUS_ constants rather than string
        ' literals, but they are still bound by position. Each tally uses the DBNull-on-default
        ' rule, so a count of 0 is stored as NULL.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_UNDER5), IIf(USCensus.FreeWhiteMales_Under5 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_Under5))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_5102), IIf(USCensus.FreeWhiteMales_5102 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_5102))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_1015), IIf(USCensus.FreeWhiteMales_1015 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_1015))

        ' The remaining male bands continue in ascending order. Inserting a band in the middle
        ' would shift every later value onto the wrong column unless the command text changes to
        ' match.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_1520), IIf(USCensus.FreeWhiteMales_1520 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_1520))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_2030), IIf(USCensus.FreeWhiteMales_2030 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_2030))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_3040), IIf(USCensus.FreeWhiteMales_3040 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_3040))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_4050), IIf(USCensus.FreeWhiteMales_4050 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_4050))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_5060), IIf(USCensus.FreeWhiteMales_5060 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_5060))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_6070), IIf(USCensus.FreeWhiteMales_6070 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_6070))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_7080), IIf(USCensus.FreeWhiteMales_7080 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_7080))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_8090), IIf(USCensus.FreeWhiteMales_8090 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_8090))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_90100), IIf(USCensus.FreeWhiteMales_90100 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_90100))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEMALES_100), IIf(USCensus.FreeWhiteMales_100 = Nothing, DBNull.Value, USCensus.FreeWhiteMales_100))

        ' The female bands mirror the male bands one for one and in the same order.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_UNDER5), IIf(USCensus.FreeWhiteFemales_Under5 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_Under5))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_5102), IIf(USCensus.FreeWhiteFemales_5102 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_5102))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_1015), IIf(USCensus.FreeWhiteFemales_1015 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_1015))

        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_1520), IIf(USCensus.FreeWhiteFemales_1520 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_1520))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_2030), IIf(USCensus.FreeWhiteFemales_2030 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_2030))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_3040), IIf(USCensus.FreeWhiteFemales_3040 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_3040))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_4050), IIf(USCensus.FreeWhiteFemales_4050 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_4050))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_5060), IIf(USCensus.FreeWhiteFemales_5060 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_5060))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_6070), IIf(USCensus.FreeWhiteFemales_6070 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_6070))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_7080), IIf(USCensus.FreeWhiteFemales_7080 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_7080))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_8090), IIf(USCensus.FreeWhiteFemales_8090 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_8090))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_90100), IIf(USCensus.FreeWhiteFemales_90100 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_90100))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREEWHITEFEMALES_100), IIf(USCensus.FreeWhiteFemales_100 = Nothing, DBNull.Value, USCensus.FreeWhiteFemales_100))

        ' The slave tallies use a different set of band boundaries from the free white groups,
        ' with six entries per sex. Each still maps 0 to NULL.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_UNDER10), IIf(USCensus.MaleSlaves_Under10 = Nothing, DBNull.Value, USCensus.MaleSlaves_Under10))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_1024), IIf(USCensus.MaleSlaves_1024 = Nothing, DBNull.Value, USCensus.MaleSlaves_1024))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_2436), IIf(USCensus.MaleSlaves_2436 = Nothing, DBNull.Value, USCensus.MaleSlaves_2436))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_3655), IIf(USCensus.MaleSlaves_3655 = Nothing, DBNull.Value, USCensus.MaleSlaves_3655))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_55100), IIf(USCensus.MaleSlaves_55100 = Nothing, DBNull.Value, USCensus.MaleSlaves_55100))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESLAVES_100P), IIf(USCensus.MaleSlaves_100P = Nothing, DBNull.Value, USCensus.MaleSlaves_100P))

        ' The female slave bands mirror the male slave bands above, in the same order.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_UNDER10), IIf(USCensus.FemaleSlaves_Under10 = Nothing, DBNull.Value, USCensus.FemaleSlaves_Under10))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_1024), IIf(USCensus.FemaleSlaves_1024 = Nothing, DBNull.Value, USCensus.FemaleSlaves_1024))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_2436), IIf(USCensus.FemaleSlaves_2436 = Nothing, DBNull.Value, USCensus.FemaleSlaves_2436))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_3655), IIf(USCensus.FemaleSlaves_3655 = Nothing, DBNull.Value, USCensus.FemaleSlaves_3655))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_55100), IIf(USCensus.FemaleSlaves_55100 = Nothing, DBNull.Value, USCensus.FemaleSlaves_55100))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALESLAVES_100P), IIf(USCensus.FemaleSlaves_100P = Nothing, DBNull.Value, USCensus.FemaleSlaves_100P))

        ' The free coloured groups repeat the six-band layout of the slave groups, males first.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_UNDER10), IIf(USCensus.FreeColoredMales_Under10 = Nothing, DBNull.Value, USCensus.FreeColoredMales_Under10))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_1024), IIf(USCensus.FreeColoredMales_1024 = Nothing, DBNull.Value, USCensus.FreeColoredMales_1024))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_2436), IIf(USCensus.FreeColoredMales_2436 = Nothing, DBNull.Value, USCensus.FreeColoredMales_2436))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_3655), IIf(USCensus.FreeColoredMales_3655 = Nothing, DBNull.Value, USCensus.FreeColoredMales_3655))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_55100), IIf(USCensus.FreeColoredMales_55100 = Nothing, DBNull.Value, USCensus.FreeColoredMales_55100))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDMALES_100P), IIf(USCensus.FreeColoredMales_100P = Nothing, DBNull.Value, USCensus.FreeColoredMales_100P))

        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_UNDER10), IIf(USCensus.FreeColoredFemales_Under10 = Nothing, DBNull.Value, USCensus.FreeColoredFemales_Under10))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_1024), IIf(USCensus.FreeColoredFemales_1024 = Nothing, DBNull.Value, USCensus.FreeColoredFemales_1024))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_2436), IIf(USCensus.FreeColoredFemales_2436 = Nothing, DBNull.Value, USCensus.FreeColoredFemales_2436))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_3655), IIf(USCensus.FreeColoredFemales_3655 = Nothing, DBNull.Value, USCensus.FreeColoredFemales_3655))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_55100), IIf(USCensus.FreeColoredFemales_55100 = Nothing, DBNull.Value, USCensus.FreeColoredFemales_55100))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREECOLOREDFEMALES_100P), IIf(USCensus.FreeColoredFemales_100P = Nothing, DBNull.Value, USCensus.FreeColoredFemales_100P))
        ' These white person counts are followed by the slave counts in the lines after, under the
        ' same null mapping.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSON_UNDER14), IIf(USCensus.WhitePerson_Under14 = Nothing, DBNull.Value, USCensus.WhitePerson_Under14))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSON_1425), IIf(USCensus.WhitePerson_1425 = Nothing, DBNull.Value, USCensus.WhitePerson_1425))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSON25), IIf(USCensus.WhitePerson25 = Nothing, DBNull.Value, USCensus.WhitePerson25))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSON_BLIND), IIf(USCensus.WhitePerson_Blind = Nothing, DBNull.Value, USCensus.WhitePerson_Blind))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSON_ALIENS), IIf(USCensus.WhitePerson_Aliens = Nothing, DBNull.Value, USCensus.WhitePerson_Aliens))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SLAVES_UNDER14), IIf(USCensus.Slaves_Under14 = Nothing, DBNull.Value, USCensus.Slaves_Under14))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SLAVES_UNDER1425), IIf(USCensus.Slaves_Under1425 = Nothing, DBNull.Value, USCensus.Slaves_Under1425))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SLAVES_UNDER25), IIf(USCensus.Slaves_Under25 = Nothing, DBNull.Value, USCensus.Slaves_Under25))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SLAVES_BLIND), IIf(USCensus.Slaves_Blind = Nothing, DBNull.Value, USCensus.Slaves_Blind))
        ' Total is sent as the caller set it. It is not computed from the tallies above, so it is
        ' not checked against them either.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_TOTAL), IIf(USCensus.Total = Nothing, DBNull.Value, USCensus.Total))
        ' The occupation category counts (Mining through Engineers) are independent values, each
        ' turned into NULL when it equals its type's default.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MINING), IIf(USCensus.Mining = Nothing, DBNull.Value, USCensus.Mining))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_MANUFACTURED), IIf(USCensus.Manufactured = Nothing, DBNull.Value, USCensus.Manufactured))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_OCEANNAVIGATION), IIf(USCensus.OceanNavigation = Nothing, DBNull.Value, USCensus.OceanNavigation))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_OTHERNAVIGATION), IIf(USCensus.OtherNavigation = Nothing, DBNull.Value, USCensus.OtherNavigation))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_ENGINEERS), IIf(USCensus.Engineers = Nothing, DBNull.Value, USCensus.Engineers))
        ' PensionersName sits among the count fields, so its position in the sequence is what ties
        ' it to its column.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_PENSIONERSNAME), IIf(USCensus.PensionersName = Nothing, DBNull.Value, USCensus.PensionersName))
        ' Ages is named with a string literal while its neighbours use constants. Its place in the
        ' order still has to match the command text.
        cParams.Add(FieldNameToParamName("Ages"), IIf(USCensus.Ages = Nothing, DBNull.Value, USCensus.Ages))
        ' These WhitePersons fields are separate from the WhitePerson fields added earlier. Both
        ' sets are sent, each in its own position.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_UNDER14), IIf(USCensus.WhitePersons_Under14 = Nothing, DBNull.Value, USCensus.WhitePersons_Under14))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_1425), IIf(USCensus.WhitePersons_1425 = Nothing, DBNull.Value, USCensus.WhitePersons_1425))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_25), IIf(USCensus.WhitePersons_25 = Nothing, DBNull.Value, USCensus.WhitePersons_25))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_BLIND), IIf(USCensus.WhitePersons_Blind = Nothing, DBNull.Value, USCensus.WhitePersons_Blind))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_INSANEPUBLIC), IIf(USCensus.WhitePersons_Insanepublic = Nothing, DBNull.Value, USCensus.WhitePersons_Insanepublic))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_INSANEPRIVATE), IIf(USCensus.WhitePersons_Insaneprivate = Nothing, DBNull.Value, USCensus.WhitePersons_Insaneprivate))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_WHITEPERSONS_DEAFDUMB), IIf(USCensus.WhitePersons_Deafdumb = Nothing, DBNull.Value, USCensus.WhitePersons_Deafdumb))
        ' The coloured person fields cover only the blind and insane categories, with no age
        ' bands.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_COLOREDPERSONS_BLIND), IIf(USCensus.ColoredPersons_Blind = Nothing, DBNull.Value, USCensus.ColoredPersons_Blind))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_COLOREDPERSONS_INSANEPUBLIC), IIf(USCensus.ColoredPersons_Insanepublic = Nothing, DBNull.Value, USCensus.ColoredPersons_Insanepublic))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_COLOREDPERSONS_INSANEPRIVATE), IIf(USCensus.ColoredPersons_Insaneprivate = Nothing, DBNull.Value, USCensus.ColoredPersons_Insaneprivate))
        ' The school fields are sent in the sequence colleges, students, academies, scholars,
        ' primary school, number of schools and number over 20, each following the DBNull rule.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_COLLEGES), IIf(USCensus.Schools_Colleges = Nothing, DBNull.Value, USCensus.Schools_Colleges))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_STUDENTS), IIf(USCensus.Schools_Students = Nothing, DBNull.Value, USCensus.Schools_Students))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_ACADEMIES), IIf(USCensus.Schools_Academies = Nothing, DBNull.Value, USCensus.Schools_Academies))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_SCHOLARS), IIf(USCensus.Schools_Scholars = Nothing, DBNull.Value, USCensus.Schools_Scholars))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_PRIMARYSCHOOL), IIf(USCensus.Schools_PrimarySchool = Nothing, DBNull.Value, USCensus.Schools_PrimarySchool))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_NUMBERSCHOOL), IIf(USCensus.Schools_NumberSchool = Nothing, DBNull.Value, USCensus.Schools_NumberSchool))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_SCHOOLS_NUMBEROVER20), IIf(USCensus.Schools_NumberOver20 = Nothing, DBNull.Value, USCensus.Schools_NumberOver20))
        ' Agricultural and Commerce are the last data fields. For an update, they must be followed
        ' only by ID.
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_AGRICULTURAL), IIf(USCensus.Agricultural = Nothing, DBNull.Value, USCensus.Agricultural))
        cParams.Add(FieldNameToParamName(PFL_US_CENSUS_COMMERCE), IIf(USCensus.Commerce = Nothing, DBNull.Value, USCensus.Commerce))
        ' For an update, ID comes last, after every data field, so it fills the final placeholder
        ' of the command. Adding any parameter after this point would displace it.
        If Actiontype = frmMain.enmActionTypes.atUpdate Then
            cParams.Add(FieldNameToParamName("ID"), USCensus.ID)
        End If

        ' Setting the local variable to Nothing releases only this reference. The parameters
        ' remain attached to gclsDAClooz.mcomCommand for whatever runs that command next.
        cParams = Nothing
    End Sub

#End Region

End Class
