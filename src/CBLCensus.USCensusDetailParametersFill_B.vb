' Binds the fields of a USCensusDetails record as parameters on the shared OleDb command held by
' gclsDAClooz, ready for inserting or updating one US census detail row. Most values pass a
' default test first: a value equal to Nothing is replaced by DBNull, 0 or False, depending on the
' column. Under VB's rules that covers Nothing, an empty string, numeric zero or False. OleDb
' binds parameters by position rather than by name, so the order of the Add calls has to match the
' order of placeholders in the SQL the caller prepared. That is why ID goes first for an add and
' last for an update. The method only appends parameters; it does not execute the command, so the
' caller runs it afterwards.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class CBLCensus

#Region " USCensus Detail Table"
    ''' <summary>
    ''' Actiontype only decides where ID is bound: at the front for atAdd, at the end for atUpdate.
    ''' Any other action type binds no ID, and the other parameters stay the same. USCensus is only
    ''' read, and it cannot be Nothing, because every line dereferences it.
    ''' </summary>
    Public Sub USCensusDetailParametersFill_B(ByVal Actiontype As frmMain.enmActionTypes, ByVal USCensus As USCensusDetails)

        Dim cmdParams As OleDbParameterCollection

        ' Parameters returns the command's own collection, so each Add below lands directly on
        ' gclsDAClooz.mcomCommand and is seen by whatever executes that command.
        cmdParams = gclsDAClooz.mcomCommand.Parameters

        ' OleDb matches parameters to placeholders by position, so for an add the key has to be
        ' the first placeholder in the caller's SQL. For an update it is bound last instead.
        If Actiontype = frmMain.enmActionTypes.atAdd Then
            cmdParams.Add(FieldNameToParamName("ID"), USCensus.ID)
        End If

        ' PersonID and DocumentID skip the default test, so a zero is written as zero and any
        ' other value goes to the provider exactly as the record holds it.
        cmdParams.Add(FieldNameToParamName("PersonID"), USCensus.PersonID)
        cmdParams.Add(FieldNameToParamName("DocumentID"), USCensus.DocumentID)
        ' Reference columns like this one fall back to 0 rather than DBNull, so an unset
        ' BusinessLinkedID is stored as 0. The same rule applies to Month, StreetID, the
        ' establishment, surname, occupation and city IDs, MonthDeath and MonthMarriedID.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_BUSINESSLINKEDID), IIf(USCensus.BusinessLinkedID = Nothing, 0, USCensus.BusinessLinkedID))
        ' With Option Strict Off, comparing with Nothing tests against the property type's default
        ' value, so numeric 0 counts as unset: Page = 0 gives DBNull.Value, while Page = 12 gives
        ' 12. IIf evaluates both branches and returns Object, so the provider infers the parameter
        ' type from whichever value it picked.
        cmdParams.Add(FieldNameToParamName("Page"), IIf(USCensus.Page = Nothing, DBNull.Value, USCensus.Page))
        cmdParams.Add(FieldNameToParamName("Line"), IIf(USCensus.Line = Nothing, DBNull.Value, USCensus.Line))
        cmdParams.Add(FieldNameToParamName("Day"), IIf(USCensus.Day = Nothing, DBNull.Value, USCensus.Day))
        cmdParams.Add(FieldNameToParamName("Month"), IIf(USCensus.Month = Nothing, 0, USCensus.Month))
        cmdParams.Add(FieldNameToParamName("Year"), IIf(USCensus.Year = Nothing, DBNull.Value, USCensus.Year))
        cmdParams.Add(FieldNameToParamName("StreetID"), IIf(USCensus.StreetID = Nothing, 0, USCensus.StreetID))
        cmdParams.Add(FieldNameToParamName(PFL_CAN_CENSUS_ESTABLISHMENT_ID), IIf(USCensus.EstablishmentID = Nothing, 0, USCensus.EstablishmentID))
        cmdParams.Add(FieldNameToParamName("FamilyNo"), IIf(USCensus.FamilyNo = Nothing, DBNull.Value, USCensus.FamilyNo))
        cmdParams.Add(FieldNameToParamName("SurnameID"), IIf(USCensus.SurnameID = Nothing, 0, USCensus.SurnameID))
        ' GivenID falls back to DBNull while SurnameID falls back to 0, so an unset given name is
        ' stored as null but an unset surname is stored as 0.
        cmdParams.Add(FieldNameToParamName("GivenID"), IIf(USCensus.GivenID = Nothing, DBNull.Value, USCensus.GivenID))
        cmdParams.Add(FieldNameToParamName("Age"), IIf(USCensus.Age = Nothing, DBNull.Value, USCensus.Age))
        cmdParams.Add(FieldNameToParamName("MartialStatus"), IIf(USCensus.MartialStatus = Nothing, DBNull.Value, USCensus.MartialStatus))
        cmdParams.Add(FieldNameToParamName("OccupationID"), IIf(USCensus.OccupationID = Nothing, 0, USCensus.OccupationID))
        cmdParams.Add(FieldNameToParamName("CityID"), IIf(USCensus.CityID = Nothing, 0, USCensus.CityID))
        ' For string properties, VB treats an empty string as equal to Nothing, so Remarks = "" is
        ' written as DBNull rather than as an empty string.
        cmdParams.Add(FieldNameToParamName("Remarks"), IIf(USCensus.Remarks = Nothing, DBNull.Value, USCensus.Remarks))
        cmdParams.Add(FieldNameToParamName("Nationality"), IIf(USCensus.Nationality = Nothing, DBNull.Value, USCensus.Nationality))
        cmdParams.Add(FieldNameToParamName("Disability"), IIf(USCensus.Disability = Nothing, DBNull.Value, USCensus.Disability))
        cmdParams.Add(FieldNameToParamName("BirthPlace"), IIf(USCensus.BirthPlace = Nothing, DBNull.Value, USCensus.BirthPlace))
        cmdParams.Add(FieldNameToParamName("Relationship"), IIf(USCensus.Relationship = Nothing, DBNull.Value, USCensus.Relationship))
        cmdParams.Add(FieldNameToParamName("EmplType"), IIf(USCensus.EmplType = Nothing, DBNull.Value, USCensus.EmplType))

        ' UpdateDate and UpdatedBy skip the default test and are written as the record holds them.
        ' Nothing here fills them in, so the record must already carry them.
        cmdParams.Add(FieldNameToParamName("UpdateDate"), USCensus.UpdateDate)
        cmdParams.Add(FieldNameToParamName("UpdatedBy"), USCensus.UpdatedBy)

        ' The livestock, produce, raw-material, average and wage groups that follow all map an
        ' unset value to DBNull. A count or value of 0 is therefore written as null:
        ' LiveStock_Horses = 0 goes in as DBNull, not 0.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_HORSES), IIf(USCensus.LiveStock_Horses = Nothing, DBNull.Value, USCensus.LiveStock_Horses))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_ASSES), IIf(USCensus.LiveStock_Asses = Nothing, DBNull.Value, USCensus.LiveStock_Asses))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_MILCH), IIf(USCensus.LiveStock_Milch = Nothing, DBNull.Value, USCensus.LiveStock_Milch))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_OXES), IIf(USCensus.LiveStock_Oxes = Nothing, DBNull.Value, USCensus.LiveStock_Oxes))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_CATTLE), IIf(USCensus.LiveStock_Cattle = Nothing, DBNull.Value, USCensus.LiveStock_Cattle))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_SHEEP), IIf(USCensus.LiveStock_Sheep = Nothing, DBNull.Value, USCensus.LiveStock_Sheep))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_SWINE), IIf(USCensus.LiveStock_Swine = Nothing, DBNull.Value, USCensus.LiveStock_Swine))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_LIVESTOCK_VALUE), IIf(USCensus.LiveStock_Value = Nothing, DBNull.Value, USCensus.LiveStock_Value))

        ' Each produce column has its own positional parameter. Adding or removing one here shifts
        ' every later value by one slot, so the SQL column list has to change in step with these
        ' lines.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_WHEAT), IIf(USCensus.Produce_Wheat = Nothing, DBNull.Value, USCensus.Produce_Wheat))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_RYE), IIf(USCensus.Produce_Rye = Nothing, DBNull.Value, USCensus.Produce_Rye))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_INDIANCORN), IIf(USCensus.Produce_IndianCorn = Nothing, DBNull.Value, USCensus.Produce_IndianCorn))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_OATS), IIf(USCensus.Produce_Oats = Nothing, DBNull.Value, USCensus.Produce_Oats))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_RICE), IIf(USCensus.Produce_Rice = Nothing, DBNull.Value, USCensus.Produce_Rice))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_TOBACCO), IIf(USCensus.Produce_Tobacco = Nothing, DBNull.Value, USCensus.Produce_Tobacco))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_GINNED), IIf(USCensus.Produce_Ginned = Nothing, DBNull.Value, USCensus.Produce_Ginned))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_WOOL), IIf(USCensus.Produce_Wool = Nothing, DBNull.Value, USCensus.Produce_Wool))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_PEAS), IIf(USCensus.Produce_Peas = Nothing, DBNull.Value, USCensus.Produce_Peas))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_IRISH), IIf(USCensus.Produce_Irish = Nothing, DBNull.Value, USCensus.Produce_Irish))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_SWEET), IIf(USCensus.Produce_Sweet = Nothing, DBNull.Value, USCensus.Produce_Sweet))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_BARLEY), IIf(USCensus.Produce_Barley = Nothing, DBNull.Value, USCensus.Produce_Barley))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_BUCK), IIf(USCensus.Produce_Buck = Nothing, DBNull.Value, USCensus.Produce_Buck))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_VALUE), IIf(USCensus.Produce_Value = Nothing, DBNull.Value, USCensus.Produce_Value))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_WINE), IIf(USCensus.Produce_Wine = Nothing, DBNull.Value, USCensus.Produce_Wine))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_MARKETGRADENS), IIf(USCensus.Produce_MarketGradens = Nothing, DBNull.Value, USCensus.Produce_MarketGradens))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_BUTTER), IIf(USCensus.Produce_Butter = Nothing, DBNull.Value, USCensus.Produce_Butter))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_CHEESE), IIf(USCensus.Produce_Cheese = Nothing, DBNull.Value, USCensus.Produce_Cheese))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_HAY), IIf(USCensus.Produce_Hay = Nothing, DBNull.Value, USCensus.Produce_Hay))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_CLOVER), IIf(USCensus.Produce_Clover = Nothing, DBNull.Value, USCensus.Produce_Clover))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_HOPS), IIf(USCensus.Produce_Hops = Nothing, DBNull.Value, USCensus.Produce_Hops))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_DEW), IIf(USCensus.Produce_Dew = Nothing, DBNull.Value, USCensus.Produce_Dew))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_WATER), IIf(USCensus.Produce_Water = Nothing, DBNull.Value, USCensus.Produce_Water))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_FLAX), IIf(USCensus.Produce_Flax = Nothing, DBNull.Value, USCensus.Produce_Flax))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_FLAXSEED), IIf(USCensus.Produce_Flaxseed = Nothing, DBNull.Value, USCensus.Produce_Flaxseed))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_SILK), IIf(USCensus.Produce_Silk = Nothing, DBNull.Value, USCensus.Produce_Silk))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_MAPLE), IIf(USCensus.Produce_Maple = Nothing, DBNull.Value, USCensus.Produce_Maple))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_CANE), IIf(USCensus.Produce_Cane = Nothing, DBNull.Value, USCensus.Produce_Cane))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_MOLASSES), IIf(USCensus.Produce_Molasses = Nothing, DBNull.Value, USCensus.Produce_Molasses))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_BESSWAX), IIf(USCensus.Produce_Besswax = Nothing, DBNull.Value, USCensus.Produce_Besswax))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_MANUFACTURES), IIf(USCensus.Produce_Manufactures = Nothing, DBNull.Value, USCensus.Produce_Manufactures))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_ANIMALS), IIf(USCensus.Produce_Animals = Nothing, DBNull.Value, USCensus.Produce_Animals))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCE_GRASS), IIf(USCensus.Produce_Grass = Nothing, DBNull.Value, USCensus.Produce_Grass))

        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_RAW_MATERIALS), IIf(USCensus.Raw_Materials = Nothing, DBNull.Value, USCensus.Raw_Materials))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_RAW_KINDS), IIf(USCensus.Raw_Kinds = Nothing, DBNull.Value, USCensus.Raw_Kinds))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_RAW_VALUES), IIf(USCensus.Raw_Values = Nothing, DBNull.Value, USCensus.Raw_Values))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_RAW_POWER), IIf(USCensus.Raw_Power = Nothing, DBNull.Value, USCensus.Raw_Power))

        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_AVG_MALE), IIf(USCensus.Avg_Male = Nothing, DBNull.Value, USCensus.Avg_Male))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_AVG_FEMALE), IIf(USCensus.Avg_Female = Nothing, DBNull.Value, USCensus.Avg_Female))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_WAGES_MALE), IIf(USCensus.Wages_Male = Nothing, DBNull.Value, USCensus.Wages_Male))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_WAGES_FEMALE), IIf(USCensus.Wages_Female = Nothing, DBNull.Value, USCensus.Wages_Female))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ANNUAL_QUANTITIES), IIf(USCensus.Annual_Quantities = Nothing, DBNull.Value, USCensus.Annual_Quantities))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ANNUAL_KINDS), IIf(USCensus.Annual_Kinds = Nothing, DBNull.Value, USCensus.Annual_Kinds))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ANNUAL_VALUES), IIf(USCensus.Annual_Values = Nothing, DBNull.Value, USCensus.Annual_Values))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_CAPITAL), IIf(USCensus.Capital = Nothing, DBNull.Value, USCensus.Capital))
        ' The Ages parameter is filled from the Age property, so it carries the same value as the
        ' earlier Age parameter, including the DBNull fallback when Age is 0.
        cmdParams.Add(FieldNameToParamName("Ages"), IIf(USCensus.Age = Nothing, DBNull.Value, USCensus.Age))
        cmdParams.Add(FieldNameToParamName("Sex"), IIf(USCensus.Sex = Nothing, DBNull.Value, USCensus.Sex))
        cmdParams.Add(FieldNameToParamName("Color"), IIf(USCensus.Color = Nothing, DBNull.Value, USCensus.Color))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_FREESLAVE), IIf(USCensus.FreeSlave = Nothing, DBNull.Value, USCensus.FreeSlave))
        cmdParams.Add(FieldNameToParamName("MW"), IIf(USCensus.MW = Nothing, DBNull.Value, USCensus.MW))
        cmdParams.Add(FieldNameToParamName("CauseOfDeath"), IIf(USCensus.CauseOfDeath = Nothing, DBNull.Value, USCensus.CauseOfDeath))
        ' MonthDeath falls back to 0, but MonthBornID further down falls back to DBNull, so these
        ' two month columns store an unset value differently.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MONTHDEATH), IIf(USCensus.MonthDeath = Nothing, 0, USCensus.MonthDeath))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ACRESIMPROVED), IIf(USCensus.AcresOfLandImproved = Nothing, DBNull.Value, USCensus.AcresOfLandImproved))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ACRESUNIMROVED), IIf(USCensus.AcresOfLandUnimproved = Nothing, DBNull.Value, USCensus.AcresOfLandUnimproved))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_CASHVALUE), IIf(USCensus.CashValue = Nothing, DBNull.Value, USCensus.CashValue))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_VALUEIMPLEMENTS), IIf(USCensus.ValueImplements = Nothing, DBNull.Value, USCensus.ValueImplements))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_WOODLAND), IIf(USCensus.WoodLand = Nothing, DBNull.Value, USCensus.WoodLand))
        cmdParams.Add(FieldNameToParamName("Farm"), IIf(USCensus.Farm = Nothing, DBNull.Value, USCensus.Farm))
        cmdParams.Add(FieldNameToParamName("Wages"), IIf(USCensus.Wages = Nothing, DBNull.Value, USCensus.Wages))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_FORESTPRODUCTS), IIf(USCensus.ForestProducts = Nothing, DBNull.Value, USCensus.ForestProducts))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ANIMALS), IIf(USCensus.Animals = Nothing, DBNull.Value, USCensus.Animals))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_ESTIMATEDVALUE), IIf(USCensus.EstimatedValue = Nothing, DBNull.Value, USCensus.EstimatedValue))
        cmdParams.Add(FieldNameToParamName("RealEstate"), IIf(USCensus.RealEstate = Nothing, DBNull.Value, USCensus.RealEstate))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PERSONALESTATE), IIf(USCensus.PersonalEstate = Nothing, DBNull.Value, USCensus.PersonalEstate))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_FATHERBORN), IIf(USCensus.FatherBorn = Nothing, DBNull.Value, USCensus.FatherBorn))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MOTHERBORN), IIf(USCensus.MotherBorn = Nothing, DBNull.Value, USCensus.MotherBorn))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MONTHBORNID), IIf(USCensus.MonthBornID = Nothing, DBNull.Value, USCensus.MonthBornID))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MONTHMARRIEDID), IIf(USCensus.MonthMarriedID = Nothing, 0, USCensus.MonthMarriedID))
        ' School, Read, Write, Males21, MalesNoVote and the two parent-born flags fall back to
        ' False instead of DBNull. These columns therefore never receive a database null from this
        ' method, and a value other than the default passes through unchanged.
        cmdParams.Add(FieldNameToParamName("School"), IIf(USCensus.School = Nothing, False, USCensus.School))
        cmdParams.Add(FieldNameToParamName("Read"), IIf(USCensus.Read = Nothing, False, USCensus.Read))
        cmdParams.Add(FieldNameToParamName("Write"), IIf(USCensus.Write = Nothing, False, USCensus.Write))
        cmdParams.Add(FieldNameToParamName("Status"), IIf(USCensus.Status = Nothing, DBNull.Value, USCensus.Status))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALES21), IIf(USCensus.Males21 = Nothing, False, USCensus.Males21))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALESNOVOTE), IIf(USCensus.MalesNoVote = Nothing, False, USCensus.MalesNoVote))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_DW), IIf(USCensus.Dw = Nothing, DBNull.Value, USCensus.Dw))
        cmdParams.Add(FieldNameToParamName("Fam"), IIf(USCensus.Fam = Nothing, DBNull.Value, USCensus.Fam))

        ' The motive-power, machine, worker and operation fields below follow the DBNull rule, so
        ' a Motive_Horsepower of 0 is written as null.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MOTIVE_KIND), IIf(USCensus.Motive_Kind = Nothing, DBNull.Value, USCensus.Motive_Kind))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MOTIVE_HORSEPOWER), IIf(USCensus.Motive_Horsepower = Nothing, DBNull.Value, USCensus.Motive_Horsepower))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MASHINESNAME), IIf(USCensus.MashinesName = Nothing, DBNull.Value, USCensus.MashinesName))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MASHINESOF), IIf(USCensus.MashinesOf = Nothing, DBNull.Value, USCensus.MashinesOf))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MALE), IIf(USCensus.Male = Nothing, DBNull.Value, USCensus.Male))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_FEMALE), IIf(USCensus.Female = Nothing, DBNull.Value, USCensus.Female))
        cmdParams.Add(FieldNameToParamName("Children"), IIf(USCensus.Children = Nothing, DBNull.Value, USCensus.Children))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_WAGESPAID), IIf(USCensus.WagesPaid = Nothing, DBNull.Value, USCensus.WagesPaid))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MONTHOPARATION), IIf(USCensus.MonthOparation = Nothing, DBNull.Value, USCensus.MonthOparation))

        ' The Materials and Production groups each keep the order kinds, quantities, values. That
        ' order is part of the positional match with the placeholders in the SQL text.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MATERIALS_KINDS), IIf(USCensus.Materials_Kinds = Nothing, DBNull.Value, USCensus.Materials_Kinds))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MATERIALS_QUANTITIES), IIf(USCensus.Materials_Quantities = Nothing, DBNull.Value, USCensus.Materials_Quantities))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MATERIALS_VALUE), IIf(USCensus.Materials_Value = Nothing, DBNull.Value, USCensus.Materials_Value))

        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCTION_KINDS), IIf(USCensus.Production_Kinds = Nothing, DBNull.Value, USCensus.Production_Kinds))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCTION_QUANTITIES), IIf(USCensus.Production_Quantities = Nothing, DBNull.Value, USCensus.Production_Quantities))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_PRODUCTION_VALUES), IIf(USCensus.Production_Values = Nothing, DBNull.Value, USCensus.Production_Values))

        ' These flags sit apart from FatherBorn and MotherBorn, which were bound earlier with
        ' DBNull as the fallback; here the fallback is False.
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_FATHERBORNB), IIf(USCensus.FatherBornB = Nothing, False, USCensus.FatherBornB))
        cmdParams.Add(FieldNameToParamName(PFL_US_CENSUS_MOTHERBORNB), IIf(USCensus.MotherBornB = Nothing, False, USCensus.MotherBornB))

        ' Company is the last data parameter. For an update the ID follows it, so any new field
        ' has to be added before the update block below, not after it.
        cmdParams.Add(FieldNameToParamName("Company"), IIf(USCensus.Company = Nothing, DBNull.Value, USCensus.Company))

        ' For an update the key is bound after every data value, so the caller's SQL must place
        ' its key placeholder after all the data placeholders, as a trailing WHERE clause would.
        ' Moving this block would feed the ID into a data column instead.
        If Actiontype = frmMain.enmActionTypes.atUpdate Then
            cmdParams.Add(FieldNameToParamName("ID"), USCensus.ID)
        End If
        ' Setting the local to Nothing only drops this reference; the parameters stay attached to
        ' the shared command. Calling the method twice without clearing the collection leaves both
        ' sets in it, one after the other.
        cmdParams = Nothing

    End Sub
#End Region

End Class
