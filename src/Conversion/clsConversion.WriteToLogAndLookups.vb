' Helpers for the conversion that write progress to a log file, resolve or create lookup IDs, and
' classify old rows into new document types. Log lines go to Conversion.txt under the user app
' data path and are also raised through LogMessage. Lookups read the old database through
' oOldCloozConnect and write to the new one through oNewCloozConnect, so both must already be open
' before these methods run. GetDocumentTypeID and FillCountriesList open their own connections
' instead. Several lookups insert a missing entry with an ID of the current maximum plus one, then
' return that ID.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.Data.OleDb
Imports System.Collections.Generic
Imports ClooZ.Localization

Namespace Conversion
    Partial Public Class clsConversion

#Region " Variables & Constants "

#End Region

#Region " Events "

#End Region

#Region " Private Methods "

        ''' <summary>
        ''' Writes one line to the log and raises LogMessage with the same text. Information writes
        ''' FullString with no indent. Error writes only the Error text, tab-indented, and ignores
        ''' FullString. Warning writes FullString, tab-indented. A message type outside these three
        ''' writes nothing and raises nothing.
        ''' </summary>
        Private Sub WriteToLog(ByVal FullString As String, Optional ByVal [Error] As String = "", Optional ByVal e As eTypeLogMessage = eTypeLogMessage.Information)
            Dim strm As FileStream
            If File.Exists(MSettings.User_App_Data_Path & "\Conversion.txt") Then
                strm = New FileStream(MSettings.User_App_Data_Path & "\Conversion.txt", FileMode.Append, FileAccess.Write, _
                                      FileShare.Write)
            Else
                strm = New FileStream(MSettings.User_App_Data_Path & "\Conversion.txt", FileMode.Create, FileAccess.Write, _
                                      FileShare.Write)
            End If
            Dim sw As New StreamWriter(strm)
            If e = eTypeLogMessage.Information Then
                sw.WriteLine(FullString)
            ElseIf e = eTypeLogMessage.Error Then
                sw.WriteLine(vbTab & [Error])
            ElseIf e = eTypeLogMessage.Warning Then
                sw.WriteLine(vbTab & FullString)
            End If

            ' The writer and stream are closed before the event is raised, so the file is released
            ' before any handler runs.
            sw.Flush()
            sw.Close()
            strm.Close()

            If e = eTypeLogMessage.Information Then
                RaiseEvent LogMessage(FullString, eTypeLogMessage.Information)
            ElseIf e = eTypeLogMessage.Error Then
                RaiseEvent LogMessage([Error], eTypeLogMessage.Error)
            ElseIf e = eTypeLogMessage.Warning Then
                RaiseEvent LogMessage(FullString, eTypeLogMessage.Warning)
            End If

        End Sub

        ''' <summary>
        ''' Builds a title for a new source, stores the source in the new database through
        ''' CBLDoc.SourceManage, and returns the new SourceID. Census documents get "Year Country
        ''' Census" with an optional three-digit number. For example, Year "1881", country "Canada"
        ''' and SourceNumber 7 give "1881 Canada Census 007". Image sources use the first 100
        ''' characters of Description. Any other type gets an empty title.
        ''' </summary>
        Private Function AddNewSource(ByVal Source As CBLDoc.Source, ByVal Year As String, ByVal CountryID As Object, ByVal Description As String, ByVal Type As CBLDoc.DocTypeEnum, _
                                      Optional ByVal RepositoryID As Integer = 0, Optional ByVal SourceNumber As Integer = -1) As Integer
            Dim OldCountry As String, SourceTitle As String
            If Type = CBLDoc.DocTypeEnum.dtSourcesDocument Then
                ' The country name comes from the old database's tblCountry. A DBNull or
                ' non-positive CountryID leaves the country empty, which puts a double space in
                ' the title.
                If Not IsDBNull(CountryID) AndAlso CountryID > 0 Then
                    Dim CommandString As String = "Select Country from tblCountry where CountryID=?"
                    Dim cmd As New OleDbCommand(CommandString, oOldCloozConnect)
                    cmd.Parameters.AddWithValue("@CountryID", CountryID)
                    Dim TempOldCountry As Object = cmd.ExecuteScalar
                    Dim TempString As String = ""
                    If IsDBNull(TempOldCountry) Then
                        TempString = ""
                    Else
                        TempString = CStr(TempOldCountry)
                    End If
                    OldCountry = TempString
                Else
                    OldCountry = ""
                End If
                ' The default SourceNumber of -1 means no number suffix. Numbers are zero-padded
                ' to three digits, so 12 becomes "012".
                If SourceNumber > -1 Then
                    SourceTitle = Year & " " & OldCountry & " Census " & SourceNumber.ToString.PadLeft(3, "0"c)
                Else
                    SourceTitle = Year & " " & OldCountry & " Census"
                End If
            ElseIf Type = CBLDoc.DocTypeEnum.dtSourcesImage Then
                If Description.Length > 100 Then
                    SourceTitle = Description.Substring(0, 100)
                Else
                    SourceTitle = Description
                End If

            Else
                SourceTitle = ""
            End If

            Dim SO As New CBLDoc

            ' The new ID is the highest existing source ID plus one. FilingRef then repeats it as
            ' text, so ID 42 gives FilingRef "42".
            Source.SourceID = SO.MaxSourceCloozeIDGet + 1
            ' Both legacy IDs end up zero, because LegacyID is copied from LegacyIDSR.
            Source.LegacyIDSR = 0
            Source.LegacyID = Source.LegacyIDSR
            Source.SourceTitle = SourceTitle
            Source.SourceLabel = SourceTitle
            Source.Year = Year
            Source.DocumentTypeID = Type
            Source.FilingRef = CStr(Source.SourceID)
            Source.IDAR = RepositoryID
            Source.UpdatedBy = ""
            Source.UpdateDate = MCommon.GetDefDate()

            SO.SourceManage(frmMain.enmActionTypes.atAdd, Source)
            Return Source.SourceID
        End Function

        ''' <summary>
        ''' Returns the ID of a dictionary entry whose text matches, creating the entry if none
        ''' exists. DBNull text returns 0. Matching trims and lower-cases both sides and compares
        ''' against column 1 of the first table, returning column 0. For example, " London " matches
        ''' a stored "london".
        ''' </summary>
        Private Function GetDictID(ByVal DictMode As CBLDictionary.DictionaryModesEnum, ByVal Text As Object) As Integer
            If IsDBNull(Text) Then
                Return 0
            End If
            Text = CStr(Text)
            Dim Dict As New CBLDictionary
            Dim ds As DataSet = Dict.DictionaryDataGet(DictMode)
            For Each Row As DataRow In ds.Tables(0).Rows
                If Not IsDBNull(Row(1)) AndAlso Row(1).trim.ToLower = Text.trim.ToLower Then
                    Return CInt(Row(0))
                End If
            Next
            ' DictionaryDataAdd takes an array of texts, so the single value is wrapped in a
            ' one-element list.
            Dim TextNoLine As New List(Of String)
            TextNoLine.Add(CStr(Text))
            Dim NewID As Integer
            ' Parish, place, name, district and village entries get the table's maximum ID plus
            ' one before the add. Location and event entries pass -1, and their ID is read back
            ' from MComboFly.CloozIdentityGet after the add. Any other mode leaves NewID at 0.
            Select Case DictMode
                Case CBLDictionary.DictionaryModesEnum.dmParish
                    NewID = CBLCommon.MaxIDGet("tblParish", "ParishID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmPlace
                    NewID = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmName
                    NewID = CBLCommon.MaxIDGet("tblName", "NameID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmDistrict
                    NewID = CBLCommon.MaxIDGet("tblDistrict", "DistrictID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmVillage
                    NewID = CBLCommon.MaxIDGet("tblVillage", "VillageID") + 1
                Case CBLDictionary.DictionaryModesEnum.dmLocation
                    NewID = -1
                Case CBLDictionary.DictionaryModesEnum.dmEvent
                    NewID = -1
            End Select
            Dict.DictionaryDataAdd(DictMode, NewID, TextNoLine.ToArray)
            If DictMode = CBLDictionary.DictionaryModesEnum.dmLocation Or DictMode = CBLDictionary.DictionaryModesEnum.dmEvent Then
                NewID = MComboFly.CloozIdentityGet
            End If
            Return NewID
        End Function

        ''' <summary>
        ''' Maps an old row to a new document type by checking the Census, Directory, Document and
        ''' Valuation flags in that order; the first true flag decides. Year is returned by
        ''' reference and is set only on census paths. If no flag is true, the function ends without
        ''' a Return and yields the enum's zero value.
        ''' </summary>
        Private Function DocInfoGet(ByVal Row As DataRow, ByVal dsEvent As DataSet, Optional ByRef Year As String = "", Optional ByRef Extra1 As String = "") As CBLDoc.DocTypeEnum
            ' These special census cases test the Extra1 argument, not the row's column.
            ' "frm1852Canada" is filed under the 1851 Canada census type with Year "1851". The
            ' combined forms take their year from the personal file when one is linked.
            If CBool(Row("Census")) And Extra1 = "frm1852Canada" Then
                Dim newResult As CBLDoc.DocTypeEnum = CType(GetDocumentTypeID(GetYearByExtra1("frm1851Canada"), GetCountryByExtra1("frm1851Canada"), oNewCloozConnect), CBLDoc.DocTypeEnum)
                Year = "1851"
                Return newResult
            ElseIf CBool(Row("Census")) And Extra1 = "frm0000All" Then
                Dim newResult As CBLDoc.DocTypeEnum = CType(GetDocumentTypeID("0000", "All", oNewCloozConnect), CBLDoc.DocTypeEnum)
                If Not IsDBNull(Row("PersonalFileID")) Then
                    Year = CStr(GetYearFromPFLByPersonalFileID(CStr(Row("PersonalFileID"))))
                End If
                Return newResult
            ElseIf CBool(Row("Census")) And Extra1 = "frm0000Head" Then
                Dim newResult As CBLDoc.DocTypeEnum = CType(GetDocumentTypeID("0000", "Head", oNewCloozConnect), CBLDoc.DocTypeEnum)
                If Not IsDBNull(Row("PersonalFileID")) Then
                    Year = CStr(GetYearFromPFLByPersonalFileID(CStr(Row("PersonalFileID"))))
                End If
                Return newResult
            ElseIf CBool(Row("Census")) Then
                ' For any other census, the year and country are parsed from the row's own Extra1.
                ' The year then passes through IsValidSizeValue, so it is cut to the width of
                ' tblDocuments.Year and a warning is logged if it is too long.
                Dim newResult As CBLDoc.DocTypeEnum = CType(GetDocumentTypeID(GetYearByExtra1(Row("Extra1")), GetCountryByExtra1(Row("Extra1")), oNewCloozConnect), CBLDoc.DocTypeEnum)
                Year = CStr(IsValidSizeValue(GetYearByExtra1(Row("Extra1")), Row("PersonalFileID"), "Year", Row.Table.TableName, "Year", "tblDocuments"))
                Return newResult
            ElseIf CBool(Row("Directory")) Then
                Return CBLDoc.DocTypeEnum.dtDirPopulation
            ElseIf CBool(Row("Document")) And Not IsDBNull(Row("EventID")) Then
                Dim NativeName As String = GetEventName(dsEvent, CInt(Row("EventID")))
                If NativeName = "Death" Then
                    Return CBLDoc.DocTypeEnum.dtDeathRecord
                ElseIf NativeName = "Burial" Then
                    Return CBLDoc.DocTypeEnum.dtFuneralRecord
                ElseIf NativeName = "Correspondence" Then
                    Return CBLDoc.DocTypeEnum.dtCorrespondence
                ElseIf NativeName = "Tax" Then
                    Return CBLDoc.DocTypeEnum.dtTaxRecord
                ElseIf NativeName = "Birth" Then
                    Return CBLDoc.DocTypeEnum.dtBirthRecord
                ElseIf NativeName = "Marriage" Then
                    Return CBLDoc.DocTypeEnum.dtMarriageRecord
                ElseIf NativeName = "Naturalization" Or NativeName = "Naturalize" Or NativeName = "Citizenship" Then
                    Return CBLDoc.DocTypeEnum.dtNaturalization
                ElseIf NativeName = "Passenger List" Or NativeName = "Ship Passenger List" Or NativeName = "Customs List" Then
                    Return CBLDoc.DocTypeEnum.dtPassengerListEarly
                ElseIf NativeName = "SSDI" Or NativeName = "Social Security Death Index" Then
                    Return CBLDoc.DocTypeEnum.dtSSDI
                ElseIf NativeName.StartsWith("Vot") Or NativeName = "Poll" Then
                    Return CBLDoc.DocTypeEnum.dtVotersList
                ElseIf NativeName = "Deed" Or NativeName = "Land purchase" Or NativeName = "Land sale" Or _
                       NativeName = "Land" Or NativeName = "Public Sale of Land" Or NativeName = "Land Contract" Or _
                       NativeName = "Mortgage" Or NativeName = "Mortgage Satisfaction" Or NativeName = "Land Purchase/Sale" Or _
                       NativeName = "Contract for Deed" Or NativeName = "Lease" Then
                    Return CBLDoc.DocTypeEnum.dtDeed
                Else
                    Return CBLDoc.DocTypeEnum.dtGenericDocument
                End If
            ElseIf CBool(Row("Document")) Then
                Return CBLDoc.DocTypeEnum.dtGenericDocument
            ElseIf CBool(Row("Valuation")) Then
                ' A valuation row with no EventID gets an empty name and so becomes a generic
                ' document.
                Dim NativeName As String = If(IsDBNull(Row("EventID")), "", GetEventName(dsEvent, CInt(Row("EventID"))))
                If NativeName = "Valuation" Then
                    Return CBLDoc.DocTypeEnum.dtIrishValuation
                Else
                    Return CBLDoc.DocTypeEnum.dtGenericDocument
                End If
            End If
        End Function

        ''' <summary>
        ''' Returns OldValue unchanged if it fits the text width of NewColName in NewTableName. The
        ''' width is read from the new database's column schema. Longer text is logged as a warning
        ''' and cut to the maximum length; for example, with a width of 4, "18851" becomes "1885".
        ''' DBNull is returned as is. If the column is not found, the loop ends and the function
        ''' returns Nothing.
        ''' </summary>
        Private Function IsValidSizeValue(ByRef OldValue As Object, ByVal OldID As Object, ByVal OldColName As String, ByVal OldTableName As String, ByVal NewColName As String, ByVal NewTableName As String) As Object
            If OldValue Is DBNull.Value Then Return OldValue
            Dim TestText As String = CStr(OldValue)
            Dim dt As DataTable = oNewCloozConnect.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, NewTableName, Nothing})
            For Each dr As DataRow In dt.Rows
                If dr("COLUMN_NAME") = NewColName Then
                    If TestText.Length > dr("CHARACTER_MAXIMUM_LENGTH") Then
                        Dim msg As String = "Value was truncated. [" & OldTableName & ":ID=" & OldID & ", FieldName=" & OldColName & _
                            "]  to   [" & NewTableName & ": FieldName=" & NewColName & _
                            "] CHARACTER MAXIMUM LENGTH=" & dr("CHARACTER_MAXIMUM_LENGTH") & ""
                        WriteToLog(msg, "", eTypeLogMessage.Warning)
                        Return TestText.Substring(0, CInt(dr("CHARACTER_MAXIMUM_LENGTH")))
                    Else
                        Return OldValue
                    End If
                End If
            Next
        End Function

        ''' <summary>
        ''' Extra1 is read as a three-character prefix, a four-character year, then a suffix. For
        ''' example, "frm1881UK" gives "1881". The combined forms "frm0000All" and "frm0000Head"
        ''' give "HEAD". Extra1 must have at least seven characters, or Substring throws.
        ''' </summary>
        Private Function GetYearByExtra1(ByVal Extra1) As String
            If Extra1 Is DBNull.Value OrElse Extra1 Is Nothing Then Return ""
            Dim firstFour As String = Extra1.Substring(3, 4)
            Dim mySuffix As String = Extra1.Substring(7)
            If firstFour = "0000" And mySuffix = "All" Then
                Return "HEAD"
            ElseIf firstFour = "0000" And mySuffix = "Head" Then
                Return "HEAD"
            Else
                Return firstFour
            End If
        End Function

        ''' <summary>
        ''' Uses the same layout as GetYearByExtra1 but returns the suffix, so "frm1851Canada" gives
        ''' "Canada". The two combined forms give "US".
        ''' </summary>
        Private Function GetCountryByExtra1(ByVal Extra1) As String
            If Extra1 Is DBNull.Value OrElse Extra1 Is Nothing Then Return ""
            Dim firstFour As String = Extra1.Substring(3, 4)
            Dim mySuffix As String = Extra1.Substring(7)
            If firstFour = "0000" And mySuffix = "All" Then
                Return "US"
            ElseIf firstFour = "0000" And mySuffix = "Head" Then
                Return "US"
            Else
                Return mySuffix
            End If
        End Function

        ''' <summary>
        ''' Reloads CountriesList with CountryID-to-Country pairs from the old database. It uses its
        ''' own connection on OldCloozConnectionString. On failure, it closes that connection and
        ''' rethrows.
        ''' </summary>
        Private Function FillCountriesList()
            Dim OldConnection As New OleDbConnection(OldCloozConnectionString)
            Try
                OldConnection.Open()
                Dim CmdGetCountries As New OleDbCommand("select CountryID,Country from tblCountry", OldConnection)
                Dim drGetCountries As OleDbDataReader = CmdGetCountries.ExecuteReader
                CountriesList.Clear()
                While (drGetCountries.Read)
                    CountriesList.Add(drGetCountries("CountryID"), drGetCountries("Country"))
                End While
                OldConnection.Close()
            Catch ex As Exception
                If OldConnection.State = ConnectionState.Open Then OldConnection.Close()
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Returns the DocumentID of the first tblDocuments row with this PersonalFileID. A Nothing
        ''' ID is sent as "". When no row matches, ExecuteScalar gives Nothing, which converts to 0.
        ''' </summary>
        Private Function GetDocumentID(ByVal PersonalFileID As String, ByVal oConnect As OleDbConnection) As Integer
            Dim cmd As New OleDbCommand("select DocumentID from tblDocuments where PersonalFileID=?", oConnect)
            cmd.Parameters.AddWithValue("@PersonalFileID", If(PersonalFileID, ""))
            Dim IDDoc As Integer = cmd.ExecuteScalar
            Return IDDoc
        End Function

        ''' <summary>
        ''' Returns the NationalityID for Name, inserting the nationality if it is missing. DBNull
        ''' or Nothing returns 0. The insert uses the current maximum plus one; for example, a
        ''' maximum of 12 gives 13. On an empty table the maximum is treated as 0, so the first ID
        ''' is 1. After inserting, the method calls itself to read the stored ID back.
        ''' </summary>
        Private Function GetNationalityIDByName(ByVal Name) As Integer
            If Name Is DBNull.Value OrElse Name Is Nothing Then Return 0
            Dim CheckCommand As String = "select count(*) from tblNationality where Nationality=?"
            Dim CommandString As String = "select NationalityID from tblNationality where Nationality=?"
            Dim CommandMax As String = "select max(NationalityID) from tblNationality "
            Dim ID As Integer
            Dim cmd As New OleDbCommand
            cmd.Connection = oNewCloozConnect
            cmd.CommandText = CheckCommand
            cmd.Parameters.AddWithValue("@Nationality", CStr(Name))
            If cmd.ExecuteScalar > 0 Then
                ' The ID query reuses the @Nationality parameter that is already bound for the
                ' count, so the parameters are not cleared on this path.
                cmd.CommandText = CommandString
                ID = CInt(cmd.ExecuteScalar)
                Return ID
            Else
                ' Parameters are cleared because the max query has no placeholder. The insert then
                ' binds its own two values in placeholder order.
                cmd.Parameters.Clear()
                cmd.CommandText = CommandMax
                ' IIf evaluates both of its arguments, so the max query runs twice here.
                ID = CInt(IIf(IsDBNull(cmd.ExecuteScalar), 0, cmd.ExecuteScalar))
                CommandString = "insert into tblNationality (NationalityID,Nationality) values(?,?)"
                cmd.CommandText = CommandString
                cmd.Parameters.AddWithValue("@NationalityID", ID + 1)
                cmd.Parameters.AddWithValue("@Nationality", CStr(Name))
                cmd.ExecuteNonQuery()
                Return GetNationalityIDByName(Name)
            End If
        End Function

        ''' <summary>
        ''' Finds the document type ID for a census year and country by scanning tblDocumentType
        ''' names in reader order. It returns the first match, or 0 if nothing matches. It opens a
        ''' separate connection from oConnect's connection string, so the reader does not occupy
        ''' oConnect.
        ''' </summary>
        Private Function GetDocumentTypeID(ByVal Year As String, ByVal Country As String, ByVal oConnect As OleDbConnection) As Integer
            Dim DocType As Integer
            Dim oNewConnect As New OleDbConnection(oConnect.ConnectionString)
            oNewConnect.Open()
            Dim cmdNew As New OleDbCommand("select * from tblDocumentType", oNewConnect)
            Dim drNew As OleDbDataReader = cmdNew.ExecuteReader
            While drNew.Read
                Dim tempText As String = CStr(drNew("DocumentType"))
                ' Each country has a name prefix: CAN for Canada, US, UK, and IR for Ireland. The
                ' prefix must be followed by the year, and then either nothing or "Census". For
                ' example, with Canada and 1851, "CAN1851" and "CAN1851Census" match, but
                ' "CAN1851Agri" does not. "All" and "Head" match only with year "0000" and one
                ' fixed name each.
                Select Case Country
                    Case "Canada"
                        If tempText.Length >= 7 AndAlso tempText.Substring(0, 3) = "CAN" AndAlso tempText.Substring(3, 4) = Year Then
                            If tempText.Length > 7 Then
                                If tempText.Substring(7) = "Census" Then
                                    DocType = CInt(drNew("DocumentTypeID"))
                                    Exit While
                                End If
                            Else
                                DocType = CInt(drNew("DocumentTypeID"))
                                Exit While
                            End If
                        End If
                    Case "US"
                        If tempText.Length >= 6 AndAlso tempText.Substring(0, 2) = "US" AndAlso tempText.Substring(2, 4) = Year Then
                            If tempText.Length > 6 Then
                                If tempText.Substring(6) = "Census" Then
                                    DocType = CInt(drNew("DocumentTypeID"))
                                    Exit While
                                End If
                            Else
                                DocType = CInt(drNew("DocumentTypeID"))
                                Exit While
                            End If
                        End If
                    Case "UK"
                        If tempText.Length >= 6 AndAlso tempText.Substring(0, 2) = "UK" AndAlso tempText.Substring(2, 4) = Year Then
                            If tempText.Length > 6 Then
                                If tempText.Substring(6) = "Census" Then
                                    DocType = CInt(drNew("DocumentTypeID"))
                                    Exit While
                                End If
                            Else
                                DocType = CInt(drNew("DocumentTypeID"))
                                Exit While
                            End If
                        End If
                    Case "Ireland"
                        If tempText.Length >= 6 AndAlso tempText.Substring(0, 2) = "IR" AndAlso tempText.Substring(2, 4) = Year Then
                            If tempText.Length > 6 Then
                                If tempText.Substring(6) = "Census" Then
                                    DocType = CInt(drNew("DocumentTypeID"))
                                    Exit While
                                End If
                            Else
                                DocType = CInt(drNew("DocumentTypeID"))
                                Exit While
                            End If
                        End If
                    Case "All"
                        If Year = "0000" AndAlso tempText = "AllCensusesEveryMember" Then
                            DocType = CInt(drNew("DocumentTypeID"))
                            Exit While
                        End If
                    Case "Head"
                        If Year = "0000" AndAlso tempText = "AllCensusesHeadOfHousehold" Then
                            DocType = CInt(drNew("DocumentTypeID"))
                            Exit While
                        End If

                End Select
            End While
            oNewConnect.Close()
            Return DocType
        End Function

#End Region

    End Class
End Namespace
