' Copies each lookup list from the source database into the destination database and records, for
' each list, which destination key every source key now corresponds to. For each list, SetupLists
' first loads the destination table of the same name into a DataTable, then reads the source table
' row by row through conMain. A row whose text already exists in the destination maps to that
' row's key, while new text is written through CBLDictionary (or, for repositories, CBLDoc) and
' maps to the key it was given. The maps are the class-level trans* dictionaries, which this
' method recreates on every call. Progress goes out through the PeopleStart, PeopleRowConverted
' and PeopleEnd events, and each list ends with a summary line in the log.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess


#Region "Database converter"


    ''' <summary>
    ''' Runs the lists one after another in a fixed order, each through the same steps: destination
    ''' snapshot, source read, match or add, close, log, progress. A failure inside a row is caught,
    ''' logged, and the loop moves on to the next row. A failure outside the row loops, such as
    ''' opening a reader or filling a snapshot, is not caught here and stops the remaining lists.
    ''' conMain must already be open, because ExecuteReader is called on it directly; the adapters'
    ''' Fill opens and closes the destination connection on its own if it is closed.
    ''' </summary>
    Private Sub SetupLists()

        ' The 23 passed here is the step total for the progress display; PeopleEnd at the end
        ' reports the same 23 once the repository list is done.
        RaiseEvent PeopleStart("Copying List Data...", 23)

        ' Init the dictionaries
        transCities = New Dictionary(Of Integer, Integer)
        ' Each map takes a source key to a destination key, and a value of 0 means the row had no
        ' usable text or its write failed. Creating the maps anew here means a second call starts
        ' empty and does not throw on keys left over from the first.
        transCountry = New Dictionary(Of Integer, Integer)
        transCounty = New Dictionary(Of Integer, Integer)
        transDistrict = New Dictionary(Of Integer, Integer)
        transEstab = New Dictionary(Of Integer, Integer)
        transEvents = New Dictionary(Of Integer, Integer)
        transFarm = New Dictionary(Of Integer, Integer)
        transGiven = New Dictionary(Of Integer, Integer)
        transLocations = New Dictionary(Of Integer, Integer)
        transName = New Dictionary(Of Integer, Integer)
        transNationality = New Dictionary(Of Integer, Integer)
        transOccupation = New Dictionary(Of Integer, Integer)
        transParish = New Dictionary(Of Integer, Integer)
        transPlace = New Dictionary(Of Integer, Integer)
        transReligion = New Dictionary(Of Integer, Integer)
        transRepos = New Dictionary(Of Integer, Integer)
        transRelation = New Dictionary(Of Integer, Integer)
        transRole = New Dictionary(Of Integer, Integer)
        transState = New Dictionary(Of Integer, Integer)
        transStreet = New Dictionary(Of Integer, Integer)
        transSubject = New Dictionary(Of Integer, Integer)
        transSurname = New Dictionary(Of Integer, Integer)
        transTownship = New Dictionary(Of Integer, Integer)
        transVillage = New Dictionary(Of Integer, Integer)
        trans1880EF = New Dictionary(Of Integer, Integer)
        transItemType = New Dictionary(Of Integer, Integer)
        transMediaType = New Dictionary(Of Integer, Integer)
        transBuildingType = New Dictionary(Of Integer, Integer)

        ' This CBLDictionary instance performs the insert for every list except repositories, and
        ' each list selects its target with its own DictionaryModesEnum value.
        dict = New CBLDictionary

        ' cmdR reads the source rows from conMain, while cmd runs against the destination
        ' connection and only fills the match snapshots; both commands are reused for every list
        ' by changing CommandText.
        Dim cmdR As OleDbCommand = conMain.CreateCommand
        Dim cmd As OleDbCommand = MCommon.gclsDAClooz.Connection.CreateCommand
        cmd.CommandText = "SELECT * FROM tblCities"

        ' The adapter copies the whole destination table into dtbl before the source loop starts.
        ' Matching happens in memory against this snapshot, so a value written during the loop is
        ' not in it, and a later source row with the same new text also takes the add branch.
        Dim adp As New OleDbDataAdapter(cmd)
        Dim dtbl As New DataTable
        adp.Fill(dtbl)

        ' These counters feed the summary log line and are reset at the start of each list.
        ' lngRecords counts every row read, including rows skipped for a key of 0 or below, rows
        ' mapped to 0 for empty text, and rows that threw.
        Dim lngRecords As Integer = 0
        Dim lngRecordsAdded As Integer = 0
        Dim lngRecordsMatched As Integer = 0
        ' Destination key for a row taken by the add branch; it is set to 0 when the write reports
        ' failure, and that 0 is what the map then stores.
        Dim lngNewKey As Integer
        ' Local list vars
        Dim lngID As Integer
        Dim strList As String
        ' Receives the destination rows whose text equals the source text; only the first element
        ' is used, so duplicates in the destination resolve to whichever row Select returns first.
        Dim rowCardinal() As DataRow
        ' Holds the escaped source text and then the complete filter expression handed to
        ' DataTable.Select.
        Dim strClean As String

        cmdR.CommandText = "SELECT * FROM tblCities"
        ' Source rows come from conMain, while the snapshot above came from the destination
        ' connection; both sides use the same table name, tblCities.
        Dim rdr As OleDbDataReader = cmdR.ExecuteReader
        ' The 0 → 0 pair goes in before any row, so looking up key 0 in the finished map returns
        ' 0. Rows with a key of 0 are skipped below, so this entry is never added a second time.
        transCities.Add(0, 0)
        While rdr.Read
            Try
                ' Counted before any other work so that a row which later throws still appears in
                ' the processed total.
                lngRecords = lngRecords + 1
                ' IIf evaluates both of its branches, so rdr.Item("CityID") is read even when it
                ' is null. The Object result is converted to Integer implicitly, which Option
                ' Strict Off permits. A null key becomes 0 and the row is then skipped.
                lngID = IIf(IsDBNull(rdr.Item("CityID")), 0, rdr.Item("CityID"))
                ' A null city becomes an empty string, so the Trim on the next line never runs on
                ' DBNull.
                strList = IIf(IsDBNull(rdr.Item("City")), "", rdr.Item("City"))
                ' Rows with a key of 0 or below are counted as processed but get no entry in
                ' transCities.
                If lngID > 0 Then
                    ' Text that is empty or only spaces keeps its source key in the map, but that
                    ' key points to 0 instead of to a destination city.
                    If String.IsNullOrEmpty(strList.Trim) Then
                        ' Dictionary.Add throws on a source key that was already added; the Catch
                        ' below logs it, and the first mapping for that key stays in place.
                        transCities.Add(lngID, 0)
                    Else
                        strClean = strList
                        ' Single quotes are doubled because the filter encloses the value in
                        ' single quotes. For example, a city written St. John's becomes the filter
                        ' City = 'St. John''s', which Select reads back as St. John's.
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("City = '{0}'", strClean)
                        ' DataTable.Select compares text using the table's CaseSensitive setting,
                        ' which is off by default, so source and destination values that differ
                        ' only in letter case count as a match.
                        rowCardinal = dtbl.Select(strClean)
                        ' No destination row has this text, so the city is written as a new entry.
                        If rowCardinal.Length = 0 Then
                            ' The new key is one more than what MaxIDGet returns for
                            ' tblCities.CityID. If it returns 57, the city is written with key 58
                            ' and transCities gets the pair (source key, 58).
                            lngNewKey = CBLCommon.MaxIDGet("tblCities", "CityID") + 1
                            ' DictionaryDataAdd's result is only compared with 1; any result below
                            ' 1 is treated as a failed write.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmCities, lngNewKey, strList) < 1 Then
                                ' For cities only, a failed write shows a message box, which halts
                                ' the conversion until the user closes it, and nothing is written
                                ' to the log for it.
                                MessageBox.Show(String.Format("Error writing to Cities table, ID: {0}, Value: {1}.", lngNewKey.ToString, strList))
                                ' The source key is then mapped to 0 rather than to a key that was
                                ' never written.
                                lngNewKey = 0
                            End If
                            transCities.Add(lngID, lngNewKey)
                            ' The added counter goes up even when the write failed and the key was
                            ' set to 0.
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            lngRecordsMatched = lngRecordsMatched + 1
                            ' The first column of the first matching destination row is used as
                            ' the key and is converted implicitly to Integer, so this relies on
                            ' CityID being the first column of tblCities.
                            transCities.Add(lngID, rowCardinal(0).Item(0))
                        End If
                    End If
                End If
            Catch ex As Exception
                ' If the exception happened before lngID or strList were set for this row, they
                ' still hold the previous row's values, so the logged key and text may belong to
                ' that row.
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing city list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                ' Lets the application process pending window messages after an error so the UI
                ' can repaint; rows that succeed never reach this call.
                Application.DoEvents()
            End Try
        End While
        ' cmdR cannot start a new reader while this one is open, so it is closed before the
        ' country list reuses the command.
        rdr.Close()
        ' The summary reports rows read, then matches, then additions. For example, 10 rows with 6
        ' matches and 3 additions leave 1 row that was skipped, had empty text, or threw.
        WriteToLog(String.Format("City list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(1)

        ' Countries
        cmd.CommandText = "SELECT * FROM tblCountry"
        ' Each list gets a new adapter and DataTable, so the country snapshot holds only
        ' tblCountry rows from the destination connection.
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        ' The counters restart here so the country summary is not mixed with the city totals.
        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblCountry"
        rdr = cmdR.ExecuteReader
        transCountry.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("CountryID")), 0, rdr.Item("CountryID"))
                ' A null Country becomes an empty string, so it falls into the empty-text branch
                ' and the key maps to 0.
                strList = IIf(IsDBNull(rdr.Item("Country")), "", rdr.Item("Country"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transCountry.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Country = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblCountry", "CountryID") + 1

                            ' From this list onward, a failed write is logged with the note
                            ' "Unknown dictionary issue" instead of showing a message box, and the
                            ' country still maps to 0.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmCountry, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding country list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            transCountry.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transCountry.Add(lngID, rowCardinal(0).Item(0))
                            ' Here the counter follows the Add, so a duplicate source key that
                            ' makes Add throw is not counted as a match.
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing country list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try

        End While
        ' Closing here frees cmdR for the county reader opened next.
        rdr.Close()
        WriteToLog(String.Format("Country list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(2)

        ' Counties
        cmd.CommandText = "SELECT * FROM tblCounty"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblCounty"
        rdr = cmdR.ExecuteReader
        ' transCounty keys are source CountyID values; its values are destination CountyID values,
        ' or 0.
        transCounty.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("CountyID")), 0, rdr.Item("CountyID"))
                strList = IIf(IsDBNull(rdr.Item("County")), "", rdr.Item("County"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        ' A blank county name still gets an entry pointing to 0, whereas a key of
                        ' 0 or below gets no entry at all.
                        transCounty.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("County = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' If MaxIDGet returns 0 for an empty destination tblCounty, the first
                            ' new county gets key 1.
                            lngNewKey = CBLCommon.MaxIDGet("tblCounty", "CountyID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmCounty, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding county list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The pair is stored whether or not the write worked; after a failure
                            ' it holds 0.
                            transCounty.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transCounty.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing county list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("County list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(3)

        ' Districts
        cmd.CommandText = "SELECT * FROM tblDistrict"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblDistrict"
        rdr = cmdR.ExecuteReader
        transDistrict.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' DistrictID and District are looked up by column name, so a source table that
                ' lacks either column makes every row throw and be logged, and the map keeps only
                ' its 0 entry.
                lngID = IIf(IsDBNull(rdr.Item("DistrictID")), 0, rdr.Item("DistrictID"))
                strList = IIf(IsDBNull(rdr.Item("District")), "", rdr.Item("District"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transDistrict.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("District = '{0}'", strClean)
                        ' Select returns an empty array, not Nothing, when no district matches, so
                        ' checking Length is enough.
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblDistrict", "DistrictID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmDistrict, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding district list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            transDistrict.Add(lngID, lngNewKey)
                            ' Additions include failed writes, so this count can exceed the number
                            ' of districts that actually reached the destination.
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transDistrict.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing district list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("District list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(4)

        ' Establishments
        cmd.CommandText = "SELECT * FROM tblEstablishment"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblEstablishment"
        rdr = cmdR.ExecuteReader
        transEstab.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' The map for this list is transEstab, keyed by source EstablishmentID values.
                lngID = IIf(IsDBNull(rdr.Item("EstablishmentID")), 0, rdr.Item("EstablishmentID"))
                strList = IIf(IsDBNull(rdr.Item("Establishment")), "", rdr.Item("Establishment"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transEstab.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Replace doubles every apostrophe, not just the first; a name such as
                        ' Miller's & Baker's Inn becomes Miller''s & Baker''s Inn inside the
                        ' filter.
                        strClean = String.Format("Establishment = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The key column given to MaxIDGet must be the same one that holds
                            ' keys in tblEstablishment, or the new key could collide with an
                            ' existing row.
                            lngNewKey = CBLCommon.MaxIDGet("tblEstablishment", "EstablishmentID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmEstablishment, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding establishment list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' A failed write leaves lngNewKey at 0 here, so the establishment is
                            ' recorded as mapping to 0 and counted as an addition.
                            transEstab.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transEstab.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing establishment list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Establishment list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(5)

        'Farm Period
        cmd.CommandText = "SELECT * FROM tblFarm"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblFarm"
        rdr = cmdR.ExecuteReader
        ' The farm map starts with the 0 → 0 pair, like every other map in this method.
        transFarm.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("FarmID")), 0, rdr.Item("FarmID"))
                ' A null Farm value becomes an empty string and, after the Trim test, maps to 0.
                strList = IIf(IsDBNull(rdr.Item("Farm")), "", rdr.Item("Farm"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transFarm.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Farm = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The new farm key comes from MaxIDGet on tblFarm.FarmID plus one, the
                            ' same pattern used by every list that calls MaxIDGet, each with its
                            ' own table and key column.
                            lngNewKey = CBLCommon.MaxIDGet("tblFarm", "FarmID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmFarm, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding farm list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The pair (source FarmID, new key or 0) is stored even if the write
                            ' failed.
                            transFarm.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transFarm.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing farm list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Farm list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(6)

        ' Given Names
        cmd.CommandText = "SELECT * FROM tblGiven"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblGiven"
        rdr = cmdR.ExecuteReader
        transGiven.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("GivenID")), 0, rdr.Item("GivenID"))
                ' Given names are read from the AlternateGiven column of tblGiven, not from a
                ' column named Given.
                strList = IIf(IsDBNull(rdr.Item("AlternateGiven")), "", rdr.Item("AlternateGiven"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transGiven.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' The filter therefore tests AlternateGiven in the destination snapshot,
                        ' so a match needs the same alternate text there.
                        strClean = String.Format("AlternateGiven = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblGiven", "GivenID") + 1
                            ' The new entry is written in dmGiven mode, with the AlternateGiven
                            ' text as its value.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmGiven, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding given names list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            transGiven.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transGiven.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing given names list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Given names list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(7)

        ' Names
        cmd.CommandText = "SELECT * FROM tblName"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblName"
        rdr = cmdR.ExecuteReader
        transName.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("NameID")), 0, rdr.Item("NameID"))
                ' For tblName, the key and text columns are NameID and Name.
                strList = IIf(IsDBNull(rdr.Item("Name")), "", rdr.Item("Name"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transName.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' The filter compares Name exactly, apart from letter case; no other
                        ' column takes part in the match.
                        strClean = String.Format("Name = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblName", "NameID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmName, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding name list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' A new name's source key maps to the key computed from MaxIDGet, or
                            ' to 0 when the write failed.
                            transName.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transName.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing name list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Name list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(8)

        ' Nationalities 
        cmd.CommandText = "SELECT * FROM tblNationality"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblNationality"
        rdr = cmdR.ExecuteReader
        ' transNationality begins with 0 → 0, before any nationality row is read.
        transNationality.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("NationalityID")), 0, rdr.Item("NationalityID"))
                strList = IIf(IsDBNull(rdr.Item("Nationality")), "", rdr.Item("Nationality"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transNationality.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Example: a source row 'Irish' with a destination row 'Irish' keyed 4
                        ' gives transNationality the pair (source key, 4), and nothing is written
                        ' to the destination.
                        strClean = String.Format("Nationality = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblNationality", "NationalityID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmNationality, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding nationality list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' Only the add branch writes to the destination; the match branch
                            ' changes nothing there.
                            transNationality.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transNationality.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing nationality list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Nationality list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(9)

        ' Occupations 
        cmd.CommandText = "SELECT * FROM tblOccupation"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblOccupation"
        rdr = cmdR.ExecuteReader
        transOccupation.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Occupations are keyed by OccupationID, with the text in Occupation.
                lngID = IIf(IsDBNull(rdr.Item("OccupationID")), 0, rdr.Item("OccupationID"))
                strList = IIf(IsDBNull(rdr.Item("Occupation")), "", rdr.Item("Occupation"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transOccupation.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' 'farmer' in the source matches 'Farmer' in the destination, because the
                        ' snapshot DataTable is not case sensitive by default.
                        strClean = String.Format("Occupation = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblOccupation", "OccupationID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmOccupation, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding occupation list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The occupation map receives either the computed key or 0, and the
                            ' addition is counted in both cases.
                            transOccupation.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transOccupation.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing occupation list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try

        End While
        rdr.Close()
        WriteToLog(String.Format("Occupation list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(10)

        ' Parishes 
        cmd.CommandText = "SELECT * FROM tblParish"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblParish"
        rdr = cmdR.ExecuteReader
        ' Parish keys start from the 0 → 0 pair.
        transParish.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("ParishID")), 0, rdr.Item("ParishID"))
                strList = IIf(IsDBNull(rdr.Item("Parish")), "", rdr.Item("Parish"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transParish.Add(lngID, 0)
                    Else
                        strClean = strList
                        ' A parish named St. Mary's is filtered as Parish = 'St. Mary''s'; without
                        ' the doubling, the quote would end the literal early and Select would
                        ' throw a syntax error, which the Catch would log.
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Parish = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblParish", "ParishID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmParish, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding parish list record: {0}; '{1}.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The parish map takes the key passed to DictionaryDataAdd, not
                            ' anything it returns; its result is only tested against 1.
                            transParish.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transParish.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing parish list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Parish list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(11)

        ' Places 
        cmd.CommandText = "SELECT * FROM tblPlace"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblPlace"
        rdr = cmdR.ExecuteReader
        ' transPlace maps source PlaceID values to destination PlaceID values.
        transPlace.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("PlaceID")), 0, rdr.Item("PlaceID"))
                strList = IIf(IsDBNull(rdr.Item("Place")), "", rdr.Item("Place"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transPlace.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Places are matched on the Place column alone.
                        strClean = String.Format("Place = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblPlace", "PlaceID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmPlace, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding place list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The place key stored here is the one passed to DictionaryDataAdd,
                            ' not a value returned by it.
                            transPlace.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transPlace.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing place list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Place list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(12)

        ' Religions 
        cmd.CommandText = "SELECT * FROM tblReligion"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblReligion"
        rdr = cmdR.ExecuteReader
        ' Religion keys start from the 0 → 0 pair.
        transReligion.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("ReligionID")), 0, rdr.Item("ReligionID"))
                strList = IIf(IsDBNull(rdr.Item("Religion")), "", rdr.Item("Religion"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transReligion.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Religion = '{0}'", strClean)
                        ' The religion snapshot is searched with the escaped filter, as in the
                        ' other lists.
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblReligion", "ReligionID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmReligion, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding religion list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' After a failure, the religion's source key maps to 0.
                            transReligion.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transReligion.Add(lngID, rowCardinal(0).Item(0))
                            ' A religion found in the destination is not written again; only its
                            ' existing key is reused.
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing religion list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Religion list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(13)

        ' Relations
        cmd.CommandText = "SELECT * FROM tblRelation"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblRelation"
        rdr = cmdR.ExecuteReader
        transRelation.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Relations are keyed by RelationID, with the text in Relation.
                lngID = IIf(IsDBNull(rdr.Item("RelationID")), 0, rdr.Item("RelationID"))
                strList = IIf(IsDBNull(rdr.Item("Relation")), "", rdr.Item("Relation"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transRelation.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Relation = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' No key is computed from MaxIDGet for relations; the key stored for a
                            ' new relation is taken after the write instead.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmRelationship, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding Relation list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            Else
                                ' On a successful write, the key for transRelation comes from
                                ' MComboFly.CloozIdentityGet.
                                lngNewKey = MComboFly.CloozIdentityGet
                            End If
                            ' On failure, the relation maps to 0, like the other lists.
                            transRelation.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transRelation.Add(lngID, rowCardinal(0).Item(0))
                            ' A matched relation uses the first column of the destination row as
                            ' its key.
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing Relation list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Relation list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(14)

        ' Roles 
        cmd.CommandText = "SELECT * FROM tblRole"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblRole"
        rdr = cmdR.ExecuteReader
        transRole.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Roles are keyed by RoleID, with the text in Role.
                lngID = IIf(IsDBNull(rdr.Item("RoleID")), 0, rdr.Item("RoleID"))
                strList = IIf(IsDBNull(rdr.Item("Role")), "", rdr.Item("Role"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transRole.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Role = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' Roles go back to computing the key before the write, as MaxIDGet on
                            ' tblRole.RoleID plus one.
                            lngNewKey = CBLCommon.MaxIDGet("tblRole", "RoleID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmRole, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding role list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The source key maps to that computed key, or to 0 if the write
                            ' fails.
                            transRole.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transRole.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing role list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Role list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(14)

        ' States 
        cmd.CommandText = "SELECT * FROM tblState"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblState"
        rdr = cmdR.ExecuteReader
        ' transState begins with the 0 → 0 pair.
        transState.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("StateID")), 0, rdr.Item("StateID"))
                strList = IIf(IsDBNull(rdr.Item("State")), "", rdr.Item("State"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transState.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' States are matched on the State text, case-insensitively.
                        strClean = String.Format("State = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblState", "StateID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmState, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding state list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The state key is the computed one, or 0 on failure.
                            transState.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transState.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing state list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("State list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(15)


        ' Street names 
        cmd.CommandText = "SELECT * FROM tblStreet"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblStreet"
        rdr = cmdR.ExecuteReader
        transStreet.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("StreetID")), 0, rdr.Item("StreetID"))
                strList = IIf(IsDBNull(rdr.Item("Street")), "", rdr.Item("Street"))
                ' StreetNo and FormerStreetName are read for every row before the key test, so a
                ' row with a key of 0 still has them read; a null gives an empty string.
                Dim strStreetNo As String = IIf(IsDBNull(rdr.Item("StreetNo")), "", rdr.Item("StreetNo"))
                Dim strFSName As String = IIf(IsDBNull(rdr.Item("FormerStreetName")), "", rdr.Item("FormerStreetName"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transStreet.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Streets are matched on the Street text alone; StreetNo and
                        ' FormerStreetName play no part in finding a match.
                        strClean = String.Format("Street = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblStreet", "StreetID") + 1
                            ' Unlike the single-text lists, the street write passes number, name
                            ' and former name, so a new street keeps all three.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmStreet, lngNewKey, strStreetNo, strList, strFSName) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding street name list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            transStreet.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transStreet.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing street name list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Street name list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(16)

        ' Subjects 
        cmd.CommandText = "SELECT * FROM tblSubject"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblSubject"
        rdr = cmdR.ExecuteReader
        transSubject.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Subjects are keyed by SubjectID, with the text in Subject.
                lngID = IIf(IsDBNull(rdr.Item("SubjectID")), 0, rdr.Item("SubjectID"))
                strList = IIf(IsDBNull(rdr.Item("Subject")), "", rdr.Item("Subject"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transSubject.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Subject = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The subject key is MaxIDGet on tblSubject.SubjectID plus one.
                            lngNewKey = CBLCommon.MaxIDGet("tblSubject", "SubjectID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmSubject, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding subject list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' transSubject keeps the pair even when the write fails, with 0 as the
                            ' value.
                            transSubject.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transSubject.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing subject list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Subject list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(17)

        ' Surnames 
        cmd.CommandText = "SELECT * FROM tblSurname"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblSurname"
        rdr = cmdR.ExecuteReader
        transSurname.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("SurnameID")), 0, rdr.Item("SurnameID"))
                ' Because the snapshot is fixed before this loop, the order in which conMain
                ' returns tblSurname rows does not change which rows match.
                strList = IIf(IsDBNull(rdr.Item("Surname")), "", rdr.Item("Surname"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transSurname.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Surname = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The surname key is MaxIDGet on tblSurname.SurnameID plus one.
                            lngNewKey = CBLCommon.MaxIDGet("tblSurname", "SurnameID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmSurname, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding surname list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The surname map takes the computed key, or 0 after a failed write.
                            transSurname.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transSurname.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing surname list record: {0}; '{1}'. ", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Surname list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(18)

        ' Townships
        cmd.CommandText = "SELECT * FROM tblTownship"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblTownship"
        rdr = cmdR.ExecuteReader
        transTownship.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Townships are keyed by TownshipID, with the text in Township.
                lngID = IIf(IsDBNull(rdr.Item("TownshipID")), 0, rdr.Item("TownshipID"))
                strList = IIf(IsDBNull(rdr.Item("Township")), "", rdr.Item("Township"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transTownship.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Townships are matched on their text only, against the destination
                        ' snapshot.
                        strClean = String.Format("Township = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblTownship", "TownshipID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmTownship, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding township list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The pair for a new township holds the computed key, or 0 after a
                            ' failure.
                            transTownship.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transTownship.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing township list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Township list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(19)

        ' Villages 
        cmd.CommandText = "SELECT * FROM tblVillage"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblVillage"
        rdr = cmdR.ExecuteReader
        ' The village map starts with the 0 → 0 pair.
        transVillage.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("VillageID")), 0, rdr.Item("VillageID"))
                strList = IIf(IsDBNull(rdr.Item("Village")), "", rdr.Item("Village"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transVillage.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Villages are matched on the Village column alone.
                        strClean = String.Format("Village = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblVillage", "VillageID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmVillage, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding village list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The village key is the computed one, or 0 after a failed write.
                            transVillage.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transVillage.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing village list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try

        End While
        rdr.Close()
        WriteToLog(String.Format("Village list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(20)

        ' Item Types
        cmd.CommandText = "SELECT * FROM tblItemType"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblItemType"
        rdr = cmdR.ExecuteReader
        transItemType.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Item types use a column named ID as the key in both databases, so MaxIDGet below
                ' is also called with "ID".
                lngID = IIf(IsDBNull(rdr.Item("ID")), 0, rdr.Item("ID"))
                strList = IIf(IsDBNull(rdr.Item("ItemType")), "", rdr.Item("ItemType"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList.Trim) Then
                        transItemType.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        ' Item types are matched on the ItemType text.
                        strClean = String.Format("ItemType = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            lngNewKey = CBLCommon.MaxIDGet("tblItemType", "ID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmItemType, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding ItemType list record: {0}; '{1}.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            transItemType.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transItemType.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing ItemType list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("ItemType list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(20)


        ' Media Types
        cmd.CommandText = "SELECT * FROM tblMediaType"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblMediaType"
        rdr = cmdR.ExecuteReader
        transMediaType.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                lngID = IIf(IsDBNull(rdr.Item("ID")), 0, rdr.Item("ID"))
                strList = IIf(IsDBNull(rdr.Item("MediaType")), "", rdr.Item("MediaType"))
                If lngID > 0 Then
                    ' This test has no Trim, so a media type made only of spaces is not mapped to
                    ' 0; it goes on to the match and add steps.
                    If String.IsNullOrEmpty(strList) Then
                        transMediaType.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("MediaType = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The media type key is MaxIDGet on tblMediaType.ID plus one.
                            lngNewKey = CBLCommon.MaxIDGet("tblMediaType", "ID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmMediaType, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding MediaType list record: {0}; '{1}.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' transMediaType receives either that key or 0.
                            transMediaType.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transMediaType.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing MediaType list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("MediaType list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(20)

        ' Building Types
        cmd.CommandText = "SELECT * FROM tblType"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblType"
        rdr = cmdR.ExecuteReader
        transBuildingType.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Building types come from tblType, keyed by TypeID with the text in Type, and are
                ' stored in transBuildingType using dictionary mode dmType.
                lngID = IIf(IsDBNull(rdr.Item("TypeID")), 0, rdr.Item("TypeID"))
                strList = IIf(IsDBNull(rdr.Item("Type")), "", rdr.Item("Type"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList) Then
                        transBuildingType.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Type = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The building type key is MaxIDGet on tblType.TypeID plus one.
                            lngNewKey = CBLCommon.MaxIDGet("tblType", "TypeID") + 1
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmType, lngNewKey, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding Building Type list record: {0}; '{1}.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            End If
                            ' The pair is stored with that key, or with 0 after a failed write.
                            transBuildingType.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transBuildingType.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing Building Type list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Building Type list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)

        ' Fire progress event
        RaiseEvent PeopleRowConverted(20)

        ' Events
        cmd.CommandText = "SELECT * FROM tblET"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblET"
        rdr = cmdR.ExecuteReader
        transEvents.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                ' Event types are read from tblET, keyed by IDET, with the text in EventType.
                lngID = IIf(IsDBNull(rdr.Item("IDET")), 0, rdr.Item("IDET"))
                strList = IIf(IsDBNull(rdr.Item("EventType")), "", rdr.Item("EventType"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList) Then
                        transEvents.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("EventType = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' The key argument is 0 here; the key stored for a new event is read
                            ' from MComboFly.CloozIdentityGet after a successful write.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmEvent, 0, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding event list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            Else
                                lngNewKey = MComboFly.CloozIdentityGet
                            End If
                            transEvents.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transEvents.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing event list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        ' For events, the progress step is raised before the summary is logged; for most lists,
        ' the log line comes first.
        RaiseEvent PeopleRowConverted(21)
        WriteToLog(String.Format("Event list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)


        ' Locations
        cmd.CommandText = "SELECT * FROM tblLR"
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        cmdR.CommandText = "SELECT * FROM tblLR"
        rdr = cmdR.ExecuteReader
        transLocations.Add(0, 0)
        While rdr.Read
            ' The row is counted before the Try is entered, so every row read adds one whether or
            ' not its processing throws.
            lngRecords = lngRecords + 1
            Try
                ' Locations are read from tblLR, keyed by IDLR, with the text in Location.
                lngID = IIf(IsDBNull(rdr.Item("IDLR")), 0, rdr.Item("IDLR"))
                strList = IIf(IsDBNull(rdr.Item("Location")), "", rdr.Item("Location"))
                If lngID > 0 Then
                    If String.IsNullOrEmpty(strList) Then
                        transLocations.Add(lngID, 0)
                    Else
                        strClean = strList
                        If strClean.IndexOf("'"c) > -1 Then strClean = strClean.Replace("'", "''")
                        strClean = String.Format("Location = '{0}'", strClean)
                        rowCardinal = dtbl.Select(strClean)
                        If rowCardinal.Length = 0 Then
                            ' As with events, 0 is passed as the key, and the stored key comes
                            ' from CloozIdentityGet after the write succeeds.
                            If dict.DictionaryDataAdd(CBLDictionary.DictionaryModesEnum.dmLocation, 0, strList) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding location list record: {0}; '{1}'.", strCount, strList), "Unknown dictionary issue.", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            Else
                                lngNewKey = MComboFly.CloozIdentityGet
                            End If
                            ' The location map holds the key read back after the write, or 0 on
                            ' failure.
                            transLocations.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' Add to transfers
                            transLocations.Add(lngID, rowCardinal(0).Item(0))
                            lngRecordsMatched = lngRecordsMatched + 1
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing locations list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        WriteToLog(String.Format("Location list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)
        ' The location progress step follows its log line.
        RaiseEvent PeopleRowConverted(22)


        ' Repositories
        cmd.CommandText = "SELECT * FROM tblAR"
        ' tblAR is loaded into dtbl like the other lists, but repository matching goes through
        ' CBLDoc.ReposIDbyName rather than DataTable.Select.
        adp = New OleDbDataAdapter(cmd)
        dtbl = New DataTable
        adp.Fill(dtbl)

        lngRecords = 0
        lngRecordsAdded = 0
        lngRecordsMatched = 0
        ' oDocx is created once and reused for every row. sourceRepository is recreated for each
        ' row, and destRepository is loaded for each match, so no field carries over from the
        ' previous repository.
        Dim oDocx As New CBLDoc
        Dim lngnewid As Integer = 0
        ' sourceRepository carries every column of the current source row; destRepository holds
        ' the matched destination record that may be updated.
        Dim sourceRepository As New CBLDoc.Repository
        Dim destRepository As New CBLDoc.Repository
        ' Records whether any destination field was filled from the source, so that an update is
        ' only written when something changed.
        Dim bolReposUpdate As Boolean = False
        cmdR.CommandText = "SELECT * FROM tblAR"
        rdr = cmdR.ExecuteReader
        transRepos.Add(0, 0)
        While rdr.Read
            Try
                lngRecords = lngRecords + 1
                sourceRepository = New CBLDoc.Repository
                ' Each field turns a null into 0 or an empty string and passes it through
                ' QuoteDoubler before storing it on the Repository.
                sourceRepository.IDAR = QuoteDoubler(CInt(IIf(IsDBNull(rdr.Item("IDAR")), 0, rdr.Item("IDAR"))))
                sourceRepository.AddrName = QuoteDoubler(IIf(IsDBNull(rdr.Item("AddrName")), "", rdr.Item("AddrName")))
                sourceRepository.Address1 = QuoteDoubler(IIf(IsDBNull(rdr.Item("Address1")), "", rdr.Item("Address1")))
                sourceRepository.Address2 = QuoteDoubler(IIf(IsDBNull(rdr.Item("Address2")), "", rdr.Item("Address2")))
                sourceRepository.City = QuoteDoubler(IIf(IsDBNull(rdr.Item("City")), "", rdr.Item("City")))
                sourceRepository.State = QuoteDoubler(IIf(IsDBNull(rdr.Item("State")), "", rdr.Item("State")))
                sourceRepository.ZipCode = QuoteDoubler(IIf(IsDBNull(rdr.Item("ZipCode")), "", rdr.Item("ZipCode")))
                sourceRepository.Country = QuoteDoubler(IIf(IsDBNull(rdr.Item("Country")), "", rdr.Item("Country")))
                sourceRepository.Phone1 = QuoteDoubler(IIf(IsDBNull(rdr.Item("Phone1")), "", rdr.Item("Phone1")))
                sourceRepository.Phone2 = QuoteDoubler(IIf(IsDBNull(rdr.Item("Phone2")), "", rdr.Item("Phone2")))
                sourceRepository.Email = QuoteDoubler(IIf(IsDBNull(rdr.Item("Email")), "", rdr.Item("Email")))
                sourceRepository.HomePage = QuoteDoubler(IIf(IsDBNull(rdr.Item("HomePage")), "", rdr.Item("HomePage")))
                sourceRepository.AddrNotes = QuoteDoubler(IIf(IsDBNull(rdr.Item("AddrNotes")), "", rdr.Item("AddrNotes")))

                ' The key and name used for mapping and logging come from the Repository object,
                ' not straight from the reader.
                lngID = sourceRepository.IDAR
                strList = sourceRepository.AddrName
                ' Repositories with a key of 0 or below are skipped, as in the other lists.
                If lngID > 0 Then
                    ' An empty name maps to 0; names made only of spaces are not trimmed here and
                    ' go on to the name lookup.
                    If String.IsNullOrEmpty(strList) Then
                        transRepos.Add(lngID, 0)
                    Else
                        strClean = QuoteDoubler(strList)
                        ' The destination is looked up by name through ReposIDbyName, and a result
                        ' of 0 is taken to mean that no repository has this name.
                        destRepository.IDAR = oDocx.ReposIDbyName(strList)
                        If destRepository.IDAR = 0 Then
                            ' The whole source record, address and contact fields included, is
                            ' written with atAdd; a result below 1 counts as failure.
                            If oDocx.ReposManage(frmMain.enmActionTypes.atAdd, sourceRepository) < 1 Then
                                Dim strCount As String = lngID.ToString
                                WriteToLog(String.Format("Error adding repository list record: {0}; '{1}'.", strCount, strList), "Repository table issue", MCommon.eTypeLogMessage.Error)
                                lngNewKey = 0
                            Else
                                ' The new key comes from MComboFly.CloozIdentityGet after the
                                ' write, not from the value ReposManage returned.
                                lngNewKey = MComboFly.CloozIdentityGet

                            End If
                            transRepos.Add(lngID, lngNewKey)
                            lngRecordsAdded = lngRecordsAdded + 1
                        Else
                            ' The full destination record is loaded so that its fields can be
                            ' compared with the source's.
                            destRepository = oDocx.ReposGet(destRepository.IDAR)
                            ' Add to transfers
                            transRepos.Add(lngID, destRepository.IDAR)
                            lngRecordsMatched = lngRecordsMatched + 1
                            ' Reset for each matched row, so a change made for an earlier
                            ' repository does not trigger an update here.
                            bolReposUpdate = False
                            'Check each field and see if there's an update
                            If String.IsNullOrEmpty(destRepository.Address1) And Not String.IsNullOrEmpty(sourceRepository.Address1) Then
                                destRepository.Address1 = QuoteDoubler(sourceRepository.Address1)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.Address2) And Not String.IsNullOrEmpty(sourceRepository.Address2) Then
                                destRepository.Address2 = QuoteDoubler(sourceRepository.Address2)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.City) And Not String.IsNullOrEmpty(sourceRepository.City) Then
                                destRepository.City = QuoteDoubler(sourceRepository.City)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.State) And Not String.IsNullOrEmpty(sourceRepository.State) Then
                                destRepository.State = QuoteDoubler(sourceRepository.State)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.ZipCode) And Not String.IsNullOrEmpty(sourceRepository.ZipCode) Then
                                destRepository.ZipCode = QuoteDoubler(sourceRepository.ZipCode)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.Country) And Not String.IsNullOrEmpty(sourceRepository.Country) Then
                                destRepository.Country = QuoteDoubler(sourceRepository.Country)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.Phone1) And Not String.IsNullOrEmpty(sourceRepository.Phone1) Then
                                destRepository.Phone1 = QuoteDoubler(sourceRepository.Phone1)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.Phone2) And Not String.IsNullOrEmpty(sourceRepository.Phone2) Then
                                destRepository.Phone2 = QuoteDoubler(sourceRepository.Phone2)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.Email) And Not String.IsNullOrEmpty(sourceRepository.Email) Then
                                destRepository.Email = QuoteDoubler(sourceRepository.Email)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.HomePage) And Not String.IsNullOrEmpty(sourceRepository.HomePage) Then
                                destRepository.HomePage = QuoteDoubler(sourceRepository.HomePage)
                                bolReposUpdate = True
                            End If
                            If String.IsNullOrEmpty(destRepository.AddrNotes) And Not String.IsNullOrEmpty(sourceRepository.AddrNotes) Then
                                destRepository.AddrNotes = QuoteDoubler(sourceRepository.AddrNotes)
                                bolReposUpdate = True
                            End If
                            ' One atUpdate call writes all the fields filled above in a single
                            ' write, and only when at least one of them was filled.
                            If bolReposUpdate Then oDocx.ReposManage(frmMain.enmActionTypes.atUpdate, destRepository)
                        End If
                    End If
                End If
            Catch ex As Exception
                Dim strCount As String = lngID.ToString
                WriteToLog(String.Format("Error processing repository list record: {0}; '{1}'.", strCount, strList), ex.Message, MCommon.eTypeLogMessage.Error)
                Application.DoEvents()
            End Try
        End While
        rdr.Close()
        ' PeopleEnd closes the progress sequence before the repository summary is logged.
        RaiseEvent PeopleEnd(23)
        WriteToLog(String.Format("Repository list transfer completed. Records Processed: {0}, including {1} matches and {2} additions", lngRecords, lngRecordsMatched, lngRecordsAdded), "", MCommon.eTypeLogMessage.Information)
        adp.Dispose()
    End Sub


#End Region

End Class
