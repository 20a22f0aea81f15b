' Converts one old US Census person-file link into a row of tblPeopleFileLinkUSCensus_A in the new
' database, using an OleDb connection. The census year comes from the old document row's Extra1
' field. Only 1840, 1830 and HEAD are converted, and HEAD is stored as 1830. Any other value makes
' the function return False without writing anything. For an accepted year, every census column is
' copied from the old link row into a local Object, the document and document type IDs are looked
' up in the new database, and one INSERT is built by string concatenation and run. Option Strict
' Off is required because these locals are late-bound Objects, as in the comparison of Entered
' with True.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Infralution.Controls.VirtualTree 'VTWrap 'changed at 8/17/16
Imports Microsoft.Win32
Namespace Conversion
Partial Public Class clsConversion
#Region "Class Declarations"
#End Region
#Region " Reporting "
#End Region
#Region "Conversion Class Properties"
#End Region
#Region "MN Repair"
#End Region
#Region "dataimport"
#Region "tblpeople"
#End Region
#Region "imports"
#End Region
#End Region
#Region "Old Clooz tables"
#Region "Doccounts"
#End Region
#End Region
#Region "Object Creation/Destruction"
#End Region
#Region "Office Integartion"
#Region "MS/Access"
#End Region
#End Region
#Region "Object Creation/Destruction"
#End Region
#Region "Office Integration"
#Region "Ms/Access"
#End Region
#End Region
#Region "PFL"
#End Region
#Region "Conversion of Old Document/PFL data"
#End Region
#Region "New tables"
#End Region
#Region "tblPeopleImportbyPersonalFile Specific"
#End Region
#Region "Complete"
#End Region
#Region "Old clooz tables"
#End Region
#Region "Catch-all Add 3.0 record to conversion working Ms/Access table"
#End Region
#Region "new tables"
#End Region
#Region "old tables"
#Region "tprefixfiles"
#End Region
#End Region
#Region "complete"
#End Region
#Region "new tables"
#Region "add Documenttyperecord"
#End Region
#End Region
#Region "New Tables"
#End Region
#Region "public Conversions"
#End Region
#Region "Private Conversions"
#End Region
#Region "Old to New Table Conversions"
#End Region
#Region "New Tables"
#End Region
#Region "Complete"
#End Region
#Region "Old Tables"
#End Region
#Region "Data Upgrades"
#End Region
#Region "Document/PFL Tables"
#Region "tblpeople"
#End Region
#End Region
#Region "Insert Update"
#End Region
#Region "dataimports"
#End Region
#Region "tDocs"
#Region "Personal File tables"
#Region "Source"
#End Region 'Source Table Coversions
#Region "Insert Update"
#End Region
#End Region
#End Region
#Region "New Tables"
#End Region
#Region "Private Routines"
#End Region
#Region "Source"
#End Region
#Region "Private Utilities"
#End Region 'added 2.16.3
#Region "Old Tables"
#End Region
#Region "Complete Tables"
#End Region
#Region "complete"
#End Region
#Region "old tables"
#End Region
#Region "Individual Overrides"
#End Region
#Region "New Tables"
#Region "Remove Documents From tblDocs"
#End Region
#Region "Enteredby"
#End Region 'change to class reference
#Region "class Properties"
#End Region
#Region "Source"
#Region "primary Conversions"
#End Region
#End Region
#End Region
#Region "private utilities"
#Region "lookups"
#End Region
#Region "add records"
#Region "New ID assignments"
#End Region
#End Region
#Region "conversion working tables"
#End Region
#Region "New tables"
#End Region
#Region "Old Tables"
#Region "tdocumenttype"
#End Region
#End Region
#End Region
#Region "Todo List"
#End Region
#Region "Complete Tables"
#End Region
#Region "new table version"
#End Region
#Region "New Version conversions"
#End Region 'just a dup of others with Surname backreference added (no longer used; folded into default conversion 1.05.6)
#Region "New Tables"
#End Region 'COMPLETE
#Region "new tables"
#End Region 'add PFL links for tudoc
#Region "Source"
#End Region 'runs against old tcivilwarrecords
#Region "COMPLETE"
#End Region
#Region "old tables"
#End Region
#Region "new tables"
#End Region
#Region "old tables"
#End Region
#Region "How to convert US Census Documents in Old Version to PFL conversions"
#End Region
#Region "Routines for USCensus Document conversions for a client provided database of 3000 records (based on 3.01 converion)"
    ''' <summary>
    ''' Returns True once the row is inserted and False when Extra1 yields no handled year. A failed
    ''' insert throws instead of returning False. The value of i is written unchanged into the ID
    ''' column, so the caller decides each new row's ID. Only Extra1 is read from OldRowD, and every
    ''' census value comes from OldRowPFL.
    ''' </summary>
    Private Function AddNewRowTo_tblPeopleFileLinkUSCensus_A(ByVal OldRowD As DataRow, ByVal OldRowPFL As DataRow, ByVal oNewCloozConnect As OleDbConnection, ByVal i As Integer) As Boolean
        ' Every field is held as Object so that DBNull values read from the old row reach PR
        ' unchanged during SQL building.
        Dim oAge, oAgriculture, oCommerce, oDay, oDocumentID, oDocumentTypeID, oLearned As Object
        Dim oFS100P, oF10_24, oF24_36, oF36_55, oF55_100, oF_10 As Object
        Dim oFslaves14_26, oFCFemales14_26, oFCFemales26_45, oFCFemales45P, oFslavesU14, oFCFemalesU14 As Object
        Dim oMslaves14_26, oFCMales14_26, oFCMales26_45, oFCMales45P, oMslavesU14, oFCMalesU14 As Object
        Dim oF100P, oF10_15, oF15_20, oF20_30, oF30_40, oF40_50, oF50_60, oF5_10, oF60_70, oF70_80, oF80_90, oF90_100, oFUnder5 As Object
        Dim o100P, o10_15, o15_20, o20_30, o30_40, o40_50, o50_60, o5_10, o60_70, o70_80, o80_90, o90_100, oUnder5 As Object
        Dim oGivenID, oID, oLine, oS100P, o10_24, o24_36, o36_55, o55_100, oSlaves_10, oManTrade, oMining, oMonth, oNavigation As Object
        ' The command is bound to the new database's connection, which has to be open by the time
        ' ExecuteNonQuery runs at the end.
        Dim cmd As New OleDbCommand
        cmd.Connection = oNewCloozConnect
        Dim oCanals, oPage, oPensionerName, oPersonID, oRemarks As Object
        Dim strSQL As String
        Dim oSurnameID, oTotal, oUpdateDate, oUpdatedBy, oNat, oYear As Object
        ' exInner holds the failing insert's exception so that its message can be reused in the
        ' rethrown exception.
        Dim exNew, exInner As Exception

        ' An empty year from Extra1 skips both branches and ends in a False return, so nothing is
        ' written for documents without a recognised year.
        If GetYearByExtra1(OldRowD("Extra1")) <> "" Then
            Dim strYear As String = GetYearByExtra1(OldRowD("Extra1"))
            ' The 1840 and 1830 branches read the same columns and differ only in the year they
            ' write. A column added to the INSERT must be read in both branches, or its local
            ' stays Nothing in the branch that misses it.
            If strYear = "1840" Then
                oID = i
                ' The new DocumentID is looked up through the new connection, passing the old
                ' PersonalFileID as text.
                oDocumentID = GetDocumentID(CStr(OldRowPFL("PersonalFileID")), oNewCloozConnect)
                oPersonID = OldRowPFL("PersonID")
                oSurnameID = OldRowPFL("SurnameID")
                oGivenID = OldRowPFL("GivenID")
                oPage = OldRowPFL("Page")
                ' Day is the only field sent through IsValidSizeValue. Along with the value, it
                ' receives the old row's id, the source table name, and the target table and
                ' column names.
                oDay = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_A")
                oMonth = OldRowPFL("Month")
                ' A fixed string is written here rather than the value parsed from Extra1.
                oYear = "1840"
                oRemarks = OldRowPFL("Remarks")
                oAge = OldRowPFL("Age")
                oPensionerName = OldRowPFL("PensionerName")
                oMining = OldRowPFL("Mining")
                oAgriculture = OldRowPFL("Agriculture")
                oCommerce = OldRowPFL("Commerce")
                oManTrade = OldRowPFL("Man&Trade")
                oNavigation = OldRowPFL("Navigation")
                oCanals = OldRowPFL("Canals")
                oLearned = OldRowPFL("Learned")
                ' By position in the INSERT, Nat is written to WhitePerson_Aliens. The occupation
                ' fields Man&Trade, Navigation, Canals and Learned go to Manufactured,
                ' OceanNavigation, OtherNavigation and Engineers.
                oNat = OldRowPFL("Nat")
                oUnder5 = OldRowPFL("Under5")
                o5_10 = OldRowPFL("5-10")
                o10_15 = OldRowPFL("10-15")
                o15_20 = OldRowPFL("15-20")
                o20_30 = OldRowPFL("20-30")
                o30_40 = OldRowPFL("30-40")
                o40_50 = OldRowPFL("40-50")
                o50_60 = OldRowPFL("50-60")
                o60_70 = OldRowPFL("60-70")
                o70_80 = OldRowPFL("70-80")
                o80_90 = OldRowPFL("80-90")
                o90_100 = OldRowPFL("90-100")
                o100P = OldRowPFL("100+")
                oFUnder5 = OldRowPFL("FUnder5")
                oF5_10 = OldRowPFL("F5-10")
                oF10_15 = OldRowPFL("F10-15")
                oF15_20 = OldRowPFL("F15-20")
                oF20_30 = OldRowPFL("F20-30")
                oF30_40 = OldRowPFL("F30-40")
                oF40_50 = OldRowPFL("F40-50")
                oF50_60 = OldRowPFL("F50-60")
                oF60_70 = OldRowPFL("F60-70")
                oF70_80 = OldRowPFL("F70-80")
                oF80_90 = OldRowPFL("F80-90")
                oF90_100 = OldRowPFL("F90-100")
                oF100P = OldRowPFL("F100+")
                ' The Slaves-10 to S100+ group fills the six MaleSlaves columns, and the F-10 to
                ' FS100+ group fills the six FemaleSlaves columns, in the same order.
                oSlaves_10 = OldRowPFL("Slaves-10")
                o10_24 = OldRowPFL("10-24")
                o24_36 = OldRowPFL("24-36")
                o36_55 = OldRowPFL("36-55")
                o55_100 = OldRowPFL("55-100")
                oS100P = OldRowPFL("S100+")
                oF_10 = OldRowPFL("F-10")
                oF10_24 = OldRowPFL("F10-24")
                oF24_36 = OldRowPFL("F24-36")
                oF36_55 = OldRowPFL("F36-55")
                oF55_100 = OldRowPFL("F55-100")
                oFS100P = OldRowPFL("FS100+")
                oTotal = OldRowPFL("Total")
                oMslavesU14 = OldRowPFL("Mslaves-14")
                oMslaves14_26 = OldRowPFL("Mslaves14-26")
                oFslavesU14 = OldRowPFL("Fslaves-14")
                oFslaves14_26 = OldRowPFL("Fslaves14-26")
                oFCMalesU14 = OldRowPFL("FCMales-14")
                oFCMales14_26 = OldRowPFL("FCMales14-26")
                oFCMales26_45 = OldRowPFL("FCMales26-45")
                oFCMales45P = OldRowPFL("FCMales45+")
                oFCFemalesU14 = OldRowPFL("FCFemales-14")
                oFCFemales14_26 = OldRowPFL("FCFemales14-26")
                oFCFemales26_45 = OldRowPFL("FCFemales26-45")
                oFCFemales45P = OldRowPFL("FCFemales45+")
                ' The source column is named Line# and is written to the Line column.
                oLine = OldRowPFL("Line#")
                ' The update date and user are stamped with today's date and the current user only
                ' when mblnPFLEntered is set and the old row is marked Entered. In every other
                ' case they get the default date from GetDefDate as text and an empty user name.
                ' In the stamped case Now.Date stays a Date, while in the others it is a string;
                ' both go through PR.
                If mblnPFLEntered Then
                    ' Option Strict Off allows this late-bound comparison of the Object field with
                    ' True.
                    If OldRowPFL("Entered") = True Then
                        oUpdateDate = Now.Date
                        oUpdatedBy = MCommon.gstrUserName
                    Else
                        oUpdateDate = MCommon.GetDefDate().ToString()
                        oUpdatedBy = ""
                    End If
                Else
                    oUpdateDate = MCommon.GetDefDate().ToString()
                    oUpdatedBy = ""
                End If
            ElseIf strYear = "1830" OrElse strYear = "HEAD" Then
                oID = i
                oDocumentID = GetDocumentID(CStr(OldRowPFL("PersonalFileID")), oNewCloozConnect)
                oPersonID = OldRowPFL("PersonID")
                oSurnameID = OldRowPFL("SurnameID")
                oGivenID = OldRowPFL("GivenID")
                oPage = OldRowPFL("Page")
                oDay = IsValidSizeValue(OldRowPFL("Day"), OldRowPFL("id"), "Day", OldRowPFL.Table.TableName, "Day", "tblPeopleFileLinkUSCensus_A")
                oMonth = OldRowPFL("Month")
                ' HEAD is also written as 1830 here. The document type lookup after the branches
                ' still receives the raw value from Extra1, so it gets HEAD, not 1830.
                oYear = "1830"
                oRemarks = OldRowPFL("Remarks")
                oAge = OldRowPFL("Age")
                oPensionerName = OldRowPFL("PensionerName")
                oMining = OldRowPFL("Mining")
                oAgriculture = OldRowPFL("Agriculture")
                oCommerce = OldRowPFL("Commerce")
                oManTrade = OldRowPFL("Man&Trade")
                oNavigation = OldRowPFL("Navigation")
                oCanals = OldRowPFL("Canals")
                oLearned = OldRowPFL("Learned")
                oNat = OldRowPFL("Nat")
                oUnder5 = OldRowPFL("Under5")
                o5_10 = OldRowPFL("5-10")
                o10_15 = OldRowPFL("10-15")
                o15_20 = OldRowPFL("15-20")
                o20_30 = OldRowPFL("20-30")
                o30_40 = OldRowPFL("30-40")
                o40_50 = OldRowPFL("40-50")
                o50_60 = OldRowPFL("50-60")
                o60_70 = OldRowPFL("60-70")
                o70_80 = OldRowPFL("70-80")
                o80_90 = OldRowPFL("80-90")
                o90_100 = OldRowPFL("90-100")
                o100P = OldRowPFL("100+")
                oFUnder5 = OldRowPFL("FUnder5")
                oF5_10 = OldRowPFL("F5-10")
                oF10_15 = OldRowPFL("F10-15")
                oF15_20 = OldRowPFL("F15-20")
                oF20_30 = OldRowPFL("F20-30")
                oF30_40 = OldRowPFL("F30-40")
                oF40_50 = OldRowPFL("F40-50")
                oF50_60 = OldRowPFL("F50-60")
                oF60_70 = OldRowPFL("F60-70")
                oF70_80 = OldRowPFL("F70-80")
                oF80_90 = OldRowPFL("F80-90")
                oF90_100 = OldRowPFL("F90-100")
                oF100P = OldRowPFL("F100+")
                oSlaves_10 = OldRowPFL("Slaves-10")
                o10_24 = OldRowPFL("10-24")
                o24_36 = OldRowPFL("24-36")
                o36_55 = OldRowPFL("36-55")
                o55_100 = OldRowPFL("55-100")
                oS100P = OldRowPFL("S100+")
                oF_10 = OldRowPFL("F-10")
                oF10_24 = OldRowPFL("F10-24")
                oF24_36 = OldRowPFL("F24-36")
                oF36_55 = OldRowPFL("F36-55")
                oF55_100 = OldRowPFL("F55-100")
                oFS100P = OldRowPFL("FS100+")
                oTotal = OldRowPFL("Total")
                oMslavesU14 = OldRowPFL("Mslaves-14")
                oMslaves14_26 = OldRowPFL("Mslaves14-26")
                oFslavesU14 = OldRowPFL("Fslaves-14")
                oFslaves14_26 = OldRowPFL("Fslaves14-26")
                oFCMalesU14 = OldRowPFL("FCMales-14")
                oFCMales14_26 = OldRowPFL("FCMales14-26")
                oFCMales26_45 = OldRowPFL("FCMales26-45")
                oFCMales45P = OldRowPFL("FCMales45+")
                oFCFemalesU14 = OldRowPFL("FCFemales-14")
                oFCFemales14_26 = OldRowPFL("FCFemales14-26")
                oFCFemales26_45 = OldRowPFL("FCFemales26-45")
                oFCFemales45P = OldRowPFL("FCFemales45+")
                oLine = OldRowPFL("Line#")
                If mblnPFLEntered Then
                    If OldRowPFL("Entered") = True Then
                        oUpdateDate = Now.Date
                        oUpdatedBy = MCommon.gstrUserName
                    Else
                        oUpdateDate = MCommon.GetDefDate().ToString()
                        oUpdatedBy = ""
                    End If
                Else
                    oUpdateDate = MCommon.GetDefDate().ToString()
                    oUpdatedBy = ""
                End If
            Else
                ' Any year other than 1840, 1830 or HEAD is skipped before the connection is used,
                ' so nothing is inserted.
                Return False
            End If
        Else
            Return False
        End If

        ' This runs only after a year has been accepted, and Extra1 is parsed again for both year
        ' and country. For example, an Extra1 that yields HEAD writes 1830 to the Year column, but
        ' GetDocumentTypeID is called with HEAD and that Extra1's country.
        oDocumentTypeID = GetDocumentTypeID(GetYearByExtra1(OldRowD("Extra1")), GetCountryByExtra1(OldRowD("Extra1")), oNewCloozConnect)
        ' Values are matched to columns by position only. A column added, removed or moved in the
        ' column list must change at the same position in the value list. Each value goes through
        ' PR before it is concatenated. For Month, when PR of the original value gives the text
        ' Null, the literal Null is written; otherwise GetMonthNumberByName turns the name into a
        ' number. IIf evaluates both of its arguments, so GetMonthNumberByName runs even for a
        ' Null month, and its result is then discarded.
        strSQL = "INSERT INTO tblPeopleFileLinkUSCensus_A(ID, PersonID,DocumentTypeID, SurnameID, DocumentID, GivenID, Page, [Day], [Month], [Year], Remarks, WhitePerson_Aliens, FreeWhiteMales_Under5, FreeWhiteMales_5102, FreeWhiteMales_1015, FreeWhiteMales_1520, FreeWhiteMales_2030, FreeWhiteMales_3040, FreeWhiteMales_4050, FreeWhiteMales_5060, FreeWhiteMales_6070, FreeWhiteMales_7080, FreeWhiteMales_8090, FreeWhiteMales_90100, FreeWhiteMales_100, FreeWhiteFemales_Under5, FreeWhiteFemales_5102, FreeWhiteFemales_1015, FreeWhiteFemales_1520, FreeWhiteFemales_2030, FreeWhiteFemales_3040, FreeWhiteFemales_4050, FreeWhiteFemales_5060, FreeWhiteFemales_6070, FreeWhiteFemales_7080, FreeWhiteFemales_8090, FreeWhiteFemales_90100, FreeWhiteFemales_100, MaleSlaves_Under10, MaleSlaves_1024, MaleSlaves_2436, MaleSlaves_3655, MaleSlaves_55100, MaleSlaves_100P, FemaleSlaves_Under10, FemaleSlaves_1024, FemaleSlaves_2436, FemaleSlaves_3655, FemaleSlaves_55100, FemaleSlaves_100P, Total, FreeColoredMales_55100, FreeColoredMales_100P, FreeColoredFemales_55100, FreeColoredFemales_100P, FreeColoredFemales_Under10, FreeColoredMales_1024, FreeColoredMales_2436, FreeColoredMales_3655, FreeColoredMales_Under10, FreeColoredFemales_1024, FreeColoredFemales_2436, FreeColoredFemales_3655, Line, UpdateDate, UpdatedBy, Ages, PensionersName, Mining, Agriculture, Commerce, Manufactured, OceanNavigation, OtherNavigation, Engineers) VALUES (" & _
            PR(oID) & ", " & PR(oPersonID) & ", " & PR(oDocumentTypeID) & "," & PR(oSurnameID) & ", " & PR(oDocumentID) & ", " & PR(oGivenID) & ", " & PR(oPage) & ", " & PR(oDay) & ", " & _
            IIf(PR(oMonth, eEnumTypeData.IsOriginal) = "Null", "Null", GetMonthNumberByName(PR(oMonth, eEnumTypeData.IsOriginal))) & ", " & _
            PR(oYear) & ", " & PR(oRemarks) & ", " & PR(oNat) & ", " & _
            PR(oUnder5) & ", " & PR(o5_10) & ", " & PR(o10_15) & ", " & PR(o15_20) & ", " & PR(o20_30) & ", " & PR(o30_40) & ", " & PR(o40_50) & ", " & PR(o50_60) & ", " & PR(o60_70) & ", " & PR(o70_80) & ", " & PR(o80_90) & ", " & PR(o90_100) & ", " & PR(o100P) & ", " & _
            PR(oFUnder5) & ", " & PR(oF5_10) & ", " & PR(oF10_15) & ", " & PR(oF15_20) & ", " & PR(oF20_30) & ", " & PR(oF30_40) & ", " & PR(oF40_50) & ", " & PR(oF50_60) & ", " & PR(oF60_70) & ", " & PR(oF70_80) & ", " & PR(oF80_90) & ", " & PR(oF90_100) & ", " & PR(oF100P) & ", " & _
            PR(oSlaves_10) & ", " & PR(o10_24) & ", " & PR(o24_36) & ", " & PR(o36_55) & ", " & PR(o55_100) & ", " & PR(oS100P) & ", " & _
            PR(oF_10) & ", " & PR(oF10_24) & ", " & PR(oF24_36) & ", " & PR(oF36_55) & ", " & PR(oF55_100) & ", " & PR(oFS100P) & ", " & _
            PR(oTotal) & ", " & PR(oMslavesU14) & ", " & PR(oMslaves14_26) & ", " & PR(oFslavesU14) & ", " & PR(oFslaves14_26) & ", " & _
            PR(oFCFemalesU14) & ", " & PR(oFCMales14_26) & ", " & PR(oFCMales26_45) & ", " & PR(oFCMales45P) & ", " & PR(oFCMalesU14) & ", " & _
            PR(oFCFemales14_26) & ", " & PR(oFCFemales26_45) & ", " & PR(oFCFemales45P) & ", " & _
            PR(oLine) & ", " & PR(oUpdateDate) & ", " & PR(oUpdatedBy) & ", " & PR(oAge) & ", " & PR(oPensionerName) & ", " & PR(oMining) & ", " & PR(oAgriculture) & ", " & PR(oCommerce) & ", " & PR(oManTrade) & ", " & PR(oNavigation) & ", " & PR(oCanals) & ", " & PR(oLearned) & ")"
        cmd.CommandText = strSQL
        Try
            ' Any failure of the insert reaches the caller as an exception, never as a False
            ' result.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            exInner = ex
            ' The rethrown exception puts the old PersonalFileID before the message, so the
            ' failing source row can be found. Only the original message is kept; the original
            ' exception is not attached as InnerException, so its type and stack trace are lost.
            exNew = New Exception("  [PFL:  PersonalFileID=" & OldRowPFL("PersonalFileID") & "]  " & exInner.Message & "")
            Throw exNew
        End Try
        ' True is returned only after ExecuteNonQuery has completed without throwing.
        Return True
    End Function
#End Region
End Class
End Namespace
