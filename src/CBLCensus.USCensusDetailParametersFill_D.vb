' Copies every field of one census detail record into the parameter collection of the shared
' command gclsDAClooz.mcomCommand, so the caller can run an insert or update with it. Each value
' passes through IIf, which replaces a blank or zero value with DBNull, 0, False or an empty
' string, depending on the column, and otherwise sends the value unchanged. The action type
' decides only where the ID parameter goes: first for an add, last for an update, and nowhere for
' any other action. The method only appends and never executes, so the caller must set the command
' text and clear old parameters first, then run the command afterwards.
Option Strict Off
Option Explicit On

Partial Public Class CBLCensus

	''' <summary>
	''' Actiontype decides only where the ID parameter goes, and USCensus supplies every value. IIf
	''' always evaluates both of its branches, so each property here is read even when its value is
	''' then replaced.
	''' </summary>
	Public Sub USCensusDetailParametersFill_D(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As USCensusDetails)

		' Every Add inside this With goes onto the same collection in source order. If the command
		' binds parameters by position rather than by name, this order must match the placeholders
		' in its statement, and adding, removing or moving one Add shifts every later value.
		With gclsDAClooz.mcomCommand.Parameters

			If Actiontype = frmMain.enmActionTypes.atAdd Then
				' On an add, the record's own ID is bound first, ahead of all column values.
				.Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
			End If

			' PersonID and DocumentID are sent as they are, with no blank-to-null replacement, so
			' a zero or empty value reaches the database unchanged.
			.Add(MCommon.FieldNameToParamName("PersonID"), USCensus.PersonID)
			.Add(MCommon.FieldNameToParamName("DocumentID"), USCensus.DocumentID)
			' In VB, comparing with Nothing tests against the type's default value: 0 for numbers,
			' False for Boolean, the default Date for dates, and for strings both Nothing and ""
			' match. So a DocumentTypeID of 0 is sent as DBNull and 7 is sent as 7; a real zero
			' cannot be stored this way.
			.Add(MCommon.FieldNameToParamName("DocumentTypeID"), IIf(USCensus.DocumentTypeID = Nothing, System.DBNull.Value, USCensus.DocumentTypeID))
			' Page and Line use the same rule: Page 0 goes out as DBNull, Page 12 as 12.
			.Add(MCommon.FieldNameToParamName("Page"), IIf(USCensus.Page = Nothing, System.DBNull.Value, USCensus.Page))
			.Add(MCommon.FieldNameToParamName("Line"), IIf(USCensus.Line = Nothing, System.DBNull.Value, USCensus.Line))
			.Add(MCommon.FieldNameToParamName("Day"), IIf(USCensus.Day = Nothing, System.DBNull.Value, USCensus.Day))
			' Month, StreetID, SurnameID, OccupationID, CityID and ReligionID use a different
			' replacement: a blank value is sent as the number 0, not DBNull, so these columns get
			' 0 rather than NULL when unset.
			.Add(MCommon.FieldNameToParamName("Month"), IIf(USCensus.Month = Nothing, 0, USCensus.Month))
			.Add(MCommon.FieldNameToParamName("Year"), IIf(USCensus.Year = Nothing, System.DBNull.Value, USCensus.Year))
			.Add(MCommon.FieldNameToParamName("StreetID"), IIf(USCensus.StreetID = Nothing, 0, USCensus.StreetID))
			.Add(MCommon.FieldNameToParamName("DwellingNo"), IIf(USCensus.DwellingNo = Nothing, System.DBNull.Value, USCensus.DwellingNo))
			.Add(MCommon.FieldNameToParamName("FamilyNo"), IIf(USCensus.FamilyNo = Nothing, System.DBNull.Value, USCensus.FamilyNo))
			.Add(MCommon.FieldNameToParamName("SurnameID"), IIf(USCensus.SurnameID = Nothing, 0, USCensus.SurnameID))
			.Add(MCommon.FieldNameToParamName("GivenID"), IIf(USCensus.GivenID = Nothing, System.DBNull.Value, USCensus.GivenID))
			' An Age of 0 cannot be told apart from an unset age and is stored as NULL; an Age of
			' 35 is sent as 35.
			.Add(MCommon.FieldNameToParamName("Age"), IIf(USCensus.Age = Nothing, System.DBNull.Value, USCensus.Age))
			.Add(MCommon.FieldNameToParamName("MartialStatus"), IIf(USCensus.MartialStatus = Nothing, System.DBNull.Value, USCensus.MartialStatus))
			.Add(MCommon.FieldNameToParamName("OccupationID"), IIf(USCensus.OccupationID = Nothing, 0, USCensus.OccupationID))
			.Add(MCommon.FieldNameToParamName("CityID"), IIf(USCensus.CityID = Nothing, 0, USCensus.CityID))
			' If Remarks is a String, both Nothing and an empty string match the test, so clearing
			' the text stores NULL rather than "".
			.Add(MCommon.FieldNameToParamName("Remarks"), IIf(USCensus.Remarks = Nothing, System.DBNull.Value, USCensus.Remarks))
			.Add(MCommon.FieldNameToParamName("Nationality"), IIf(USCensus.Nationality = Nothing, System.DBNull.Value, USCensus.Nationality))
			.Add(MCommon.FieldNameToParamName("ReligionID"), IIf(USCensus.ReligionID = Nothing, 0, USCensus.ReligionID))
			.Add(MCommon.FieldNameToParamName("Disability"), IIf(USCensus.Disability = Nothing, System.DBNull.Value, USCensus.Disability))
			.Add(MCommon.FieldNameToParamName("BirthPlace"), IIf(USCensus.BirthPlace = Nothing, System.DBNull.Value, USCensus.BirthPlace))
			.Add(MCommon.FieldNameToParamName("Relationship"), IIf(USCensus.Relationship = Nothing, System.DBNull.Value, USCensus.Relationship))
			' Here both the test and the replacement are 0, so RelationID reaches the parameter
			' with its own value either way and never becomes DBNull.
			.Add(MCommon.FieldNameToParamName("RelationID"), IIf(USCensus.RelationID = 0, 0, USCensus.RelationID))
			.Add(MCommon.FieldNameToParamName("EmplType"), IIf(USCensus.EmplType = Nothing, System.DBNull.Value, USCensus.EmplType))

			' UpdateDate and UpdatedBy are passed straight through, so whatever the caller set on
			' USCensus, unset values included, is what gets written.
			.Add(MCommon.FieldNameToParamName("UpdateDate"), USCensus.UpdateDate)
			.Add(MCommon.FieldNameToParamName("UpdatedBy"), USCensus.UpdatedBy)
			' From here most names come from PFL_US_CENSUS_ constants rather than literals, but
			' they go through the same FieldNameToParamName conversion as the literal names above.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAGEN), IIf(USCensus.PageN = Nothing, System.DBNull.Value, USCensus.PageN))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_LINEN), IIf(USCensus.LineN = Nothing, System.DBNull.Value, USCensus.LineN))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_SELFSUPPORTING), IIf(USCensus.SelfSupporting = Nothing, System.DBNull.Value, USCensus.SelfSupporting))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_ILLNESSOCCURED), IIf(USCensus.IllnessOccured = Nothing, System.DBNull.Value, USCensus.IllnessOccured))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_TOTALTIME), IIf(USCensus.TotalTime = Nothing, System.DBNull.Value, USCensus.TotalTime))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_YEARDISCHARGE), IIf(USCensus.YearDischarge = Nothing, System.DBNull.Value, USCensus.YearDischarge))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAYPATIENT), IIf(USCensus.PayPatient = Nothing, System.DBNull.Value, USCensus.PayPatient))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_FORMDISEASE), IIf(USCensus.FormDisease = Nothing, System.DBNull.Value, USCensus.FormDisease))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_DURATIONATTACK), IIf(USCensus.DurationAttack = Nothing, System.DBNull.Value, USCensus.DurationAttack))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_TOTALATTACK), IIf(USCensus.TotalAttack = Nothing, System.DBNull.Value, USCensus.TotalAttack))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_AGEFIRSTATTACK), IIf(USCensus.AgeFirstAttack = Nothing, System.DBNull.Value, USCensus.AgeFirstAttack))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_LOCAKEDCELL), IIf(USCensus.LocakedCell = Nothing, System.DBNull.Value, USCensus.LocakedCell))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_REQUIRERESTARAN), IIf(USCensus.RequireRestaran = Nothing, System.DBNull.Value, USCensus.RequireRestaran))
			' Flag fields use a third rule: a value equal to 0 is sent as Boolean False, and
			' anything else passes through unchanged. If the field is Boolean, False compares
			' equal to 0, so False goes out as False and True as True; these columns never receive
			' DBNull.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_IDIOTS_EPILEPTIC), IIf(USCensus.Idiots_Epileptic = 0, False, USCensus.Idiots_Epileptic))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_IDIOTS_SUICIDAL), IIf(USCensus.Idiots_Suicidal = 0, False, USCensus.Idiots_Suicidal))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_IDIOTS_HOMICIDAL), IIf(USCensus.Idiots_Homicidal = 0, False, USCensus.Idiots_Homicidal))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_CAUSEOFIDIOCY), IIf(USCensus.CauseOfIdiocy = Nothing, System.DBNull.Value, USCensus.CauseOfIdiocy))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_SIZEHEAD), IIf(USCensus.SizeHead = Nothing, System.DBNull.Value, USCensus.SizeHead))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_INSANE), IIf(USCensus.Insane = 0, False, USCensus.Insane))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDC), IIf(USCensus.Blindc = 0, False, USCensus.Blindc))
			' Deaf uses a literal field name instead of a constant, but otherwise follows the same
			' zero-to-False rule as the flags around it.
			.Add(MCommon.FieldNameToParamName("Deaf"), IIf(USCensus.Deaf = 0, False, USCensus.Deaf))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_EPILEPTIC), IIf(USCensus.Epileptic = 0, False, USCensus.Epileptic))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PARALYZED), IIf(USCensus.Paralyzed = 0, False, USCensus.Paralyzed))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_RIGTH), IIf(USCensus.Rigth = 0, False, USCensus.Rigth))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_LEFTS), IIf(USCensus.Lefts = 0, False, USCensus.Lefts))
			.Add(MCommon.FieldNameToParamName("CauseOfDeath"), IIf(USCensus.CauseOfDeath = Nothing, System.DBNull.Value, USCensus.CauseOfDeath))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_SEMIMUTE), IIf(USCensus.SemiMute = 0, False, USCensus.SemiMute))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_SEMIDEAF), IIf(USCensus.SemiDeaf = 0, False, USCensus.SemiDeaf))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_DEAFINSANE), IIf(USCensus.DeafInsane = 0, False, USCensus.DeafInsane))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_DEAFIDIOTIC), IIf(USCensus.DeafIdiotic = 0, False, USCensus.DeafIdiotic))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_DEAFBLIND), IIf(USCensus.DeafBlind = 0, False, USCensus.DeafBlind))
			' BlindForm is the only field whose blank is replaced with an empty string instead of
			' DBNull or 0, so an unset value is stored as "" and this column never gets NULL from
			' this method.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDFORM), IIf(USCensus.BlindForm = Nothing, "", USCensus.BlindForm))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDDEAFMUTE), IIf(USCensus.BlindDeafMute = 0, False, USCensus.BlindDeafMute))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDCAUSE), IIf(USCensus.BlindCause = Nothing, System.DBNull.Value, USCensus.BlindCause))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDTOTALLYBLIND), IIf(USCensus.BlindTotallyBlind = 0, False, USCensus.BlindTotallyBlind))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_CHLBLINDSEMI), IIf(USCensus.chlBlindSemi = 0, False, USCensus.chlBlindSemi))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDINSANE), IIf(USCensus.BlindInsane = 0, False, USCensus.BlindInsane))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_BLINDIDIOTIC), IIf(USCensus.BlindIdiotic = 0, False, USCensus.BlindIdiotic))
			' The Homeless_ fields up to Homeless_Rescued use blank-to-DBNull; the three that
			' follow are flags and use zero-to-False.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_FATHER), IIf(USCensus.Homeless_Father = Nothing, System.DBNull.Value, USCensus.Homeless_Father))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_MOTHER), IIf(USCensus.Homeless_Mother = Nothing, System.DBNull.Value, USCensus.Homeless_Mother))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_ABANDONED), IIf(USCensus.Homeless_Abandoned = Nothing, System.DBNull.Value, USCensus.Homeless_Abandoned))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_PARENTS), IIf(USCensus.Homeless_Parents = Nothing, System.DBNull.Value, USCensus.Homeless_Parents))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_BORN), IIf(USCensus.Homeless_Born = Nothing, System.DBNull.Value, USCensus.Homeless_Born))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_YEARADMITTED), IIf(USCensus.Homeless_YearAdmitted = Nothing, System.DBNull.Value, USCensus.Homeless_YearAdmitted))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_ILLEGIMATE), IIf(USCensus.Homeless_Illegimate = Nothing, System.DBNull.Value, USCensus.Homeless_Illegimate))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_SEPARATED), IIf(USCensus.Homeless_Separated = Nothing, System.DBNull.Value, USCensus.Homeless_Separated))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_EVERARESTED), IIf(USCensus.Homeless_EverArested = Nothing, System.DBNull.Value, USCensus.Homeless_EverArested))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_CONVICTED), IIf(USCensus.Homeless_Convicted = Nothing, System.DBNull.Value, USCensus.Homeless_Convicted))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_RESPECTABLE), IIf(USCensus.Homeless_Respectable = Nothing, System.DBNull.Value, USCensus.Homeless_Respectable))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_RESCUED), IIf(USCensus.Homeless_Rescued = Nothing, System.DBNull.Value, USCensus.Homeless_Rescued))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_BLIND), IIf(USCensus.Homeless_Blind = 0, False, USCensus.Homeless_Blind))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_DEAF), IIf(USCensus.Homeless_Deaf = 0, False, USCensus.Homeless_Deaf))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_HOMELESS_IDIOT), IIf(USCensus.Homeless_Idiot = 0, False, USCensus.Homeless_Idiot))

			' The Prison_ group mixes both rules: Prison_US and the entries from Prison_Date
			' onward use blank-to-DBNull, while the Awaiting, Serving, Held and Imprisoned entries
			' use zero-to-False.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_US), IIf(USCensus.Prison_US = Nothing, System.DBNull.Value, USCensus.Prison_US))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_AWAITING), IIf(USCensus.Prison_Awaiting = 0, False, USCensus.Prison_Awaiting))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_SERVING), IIf(USCensus.Prison_Serving = 0, False, USCensus.Prison_Serving))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_SERVINGFINE), IIf(USCensus.Prison_ServingFine = 0, False, USCensus.Prison_ServingFine))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_AWAITINGEXECUTION), IIf(USCensus.Prison_AwaitingExecution = 0, False, USCensus.Prison_AwaitingExecution))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_AWAITINGREMOVAL), IIf(USCensus.Prison_AwaitingRemoval = 0, False, USCensus.Prison_AwaitingRemoval))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_HELD), IIf(USCensus.Prison_Held = 0, False, USCensus.Prison_Held))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_IMPRISONED), IIf(USCensus.Prison_Imprisoned = 0, False, USCensus.Prison_Imprisoned))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_IMPRISONEDINSARITY), IIf(USCensus.Prison_ImprisonedInsarity = 0, False, USCensus.Prison_ImprisonedInsarity))
			' If Prison_Date is a Date, an unset value equals the type's default date and is sent
			' as DBNull, so only a date that was actually set reaches the column.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_DATE), IIf(USCensus.Prison_Date = Nothing, System.DBNull.Value, USCensus.Prison_Date))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_ALLEGED), IIf(USCensus.Prison_Alleged = Nothing, System.DBNull.Value, USCensus.Prison_Alleged))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_FINE), IIf(USCensus.Prison_Fine = Nothing, System.DBNull.Value, USCensus.Prison_Fine))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_DAYS), IIf(USCensus.Prison_Days = Nothing, System.DBNull.Value, USCensus.Prison_Days))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_YEARS), IIf(USCensus.Prison_Years = Nothing, System.DBNull.Value, USCensus.Prison_Years))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_PRISONER), IIf(USCensus.Prison_Prisoner = Nothing, System.DBNull.Value, USCensus.Prison_Prisoner))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_INSIDE), IIf(USCensus.Prison_Inside = Nothing, System.DBNull.Value, USCensus.Prison_Inside))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PRISON_LABOR), IIf(USCensus.Prison_Labor = Nothing, System.DBNull.Value, USCensus.Prison_Labor))
			' The four Pauper_Cost fields use the zero-to-False rule. A cost of 0 therefore goes
			' out as Boolean False rather than as a number or DBNull, while a non-zero value is
			' sent unchanged.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_COST), IIf(USCensus.Pauper_Cost = 0, False, USCensus.Pauper_Cost))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_COSTCOUNTRY), IIf(USCensus.Pauper_CostCountry = 0, False, USCensus.Pauper_CostCountry))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_COSTSTATE), IIf(USCensus.Pauper_CostState = 0, False, USCensus.Pauper_CostState))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_COSTINSTITUTION), IIf(USCensus.Pauper_CostInstitution = 0, False, USCensus.Pauper_CostInstitution))
			' Pauper_AbleBodied through Pauper_Sisters go back to blank-to-DBNull, so a 0 or empty
			' value here is stored as NULL.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_ABLEBODIED), IIf(USCensus.Pauper_AbleBodied = Nothing, System.DBNull.Value, USCensus.Pauper_AbleBodied))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_HABITUALLY), IIf(USCensus.Pauper_Habitually = Nothing, System.DBNull.Value, USCensus.Pauper_Habitually))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_EPILEPTIC), IIf(USCensus.Pauper_Epileptic = Nothing, System.DBNull.Value, USCensus.Pauper_Epileptic))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_CONVICTED), IIf(USCensus.Pauper_Convicted = Nothing, System.DBNull.Value, USCensus.Pauper_Convicted))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_DISABILITY), IIf(USCensus.Pauper_Disability = Nothing, System.DBNull.Value, USCensus.Pauper_Disability))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_BORN), IIf(USCensus.Pauper_Born = Nothing, System.DBNull.Value, USCensus.Pauper_Born))

			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_DATEADMITTED), IIf(USCensus.Pauper_DateAdmitted = Nothing, System.DBNull.Value, USCensus.Pauper_DateAdmitted))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_HUSBAND), IIf(USCensus.Pauper_Husband = Nothing, System.DBNull.Value, USCensus.Pauper_Husband))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_WIFE), IIf(USCensus.Pauper_Wife = Nothing, System.DBNull.Value, USCensus.Pauper_Wife))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_MOTHER), IIf(USCensus.Pauper_Mother = Nothing, System.DBNull.Value, USCensus.Pauper_Mother))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_FOTHER), IIf(USCensus.Pauper_Fother = Nothing, System.DBNull.Value, USCensus.Pauper_Fother))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_SONS), IIf(USCensus.Pauper_Sons = Nothing, System.DBNull.Value, USCensus.Pauper_Sons))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_DAUTHER), IIf(USCensus.Pauper_Dauther = Nothing, System.DBNull.Value, USCensus.Pauper_Dauther))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_BROTHERS), IIf(USCensus.Pauper_Brothers = Nothing, System.DBNull.Value, USCensus.Pauper_Brothers))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_SISTERS), IIf(USCensus.Pauper_Sisters = Nothing, System.DBNull.Value, USCensus.Pauper_Sisters))
			' The last Pauper_ flags use zero-to-False like the other flags.
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_BLIND), IIf(USCensus.Pauper_Blind = 0, False, USCensus.Pauper_Blind))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_INSANE), IIf(USCensus.Pauper_Insane = 0, False, USCensus.Pauper_Insane))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_IDIOTIC), IIf(USCensus.Pauper_Idiotic = 0, False, USCensus.Pauper_Idiotic))
			.Add(MCommon.FieldNameToParamName(PFL_US_CENSUS_PAUPER_DEAF), IIf(USCensus.Pauper_Deaf = 0, False, USCensus.Pauper_Deaf))

			' On an update, ID is added after every column value, so it is the last parameter. A
			' statement that binds by position needs its ID placeholder after all the column
			' placeholders.
			If Actiontype = frmMain.enmActionTypes.atUpdate Then
				' For any action other than atAdd or atUpdate, neither ID branch runs, and the
				' command has no ID parameter at all.
				.Add(MCommon.FieldNameToParamName("ID"), USCensus.ID)
			End If

		End With

	End Sub

End Class
