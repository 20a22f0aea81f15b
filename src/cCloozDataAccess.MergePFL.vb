' Copies each row of tblPeopleFileLink, read through conMain, into new people-to-document links
' with their detail records. MergePFL maps the row's person and document IDs through transPeople
' and transDocuments, which earlier merge steps must already have filled. It maps the place and
' name lookup IDs through SetID, each with its own translation table. A row whose person or
' document has no mapping is logged as a warning and skipped, and any other failure is logged as
' an error before the loop moves on. Progress goes out through the PeopleStart, PeopleRowConverted
' and PeopleEnd events.
Imports System.Data.OleDb

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

    Private Sub MergePFL()
        Dim cmdTemp As OleDbCommand = conMain.CreateCommand()
        Dim linkID As Integer
        Dim rowNum As Integer
        Dim docID As Integer
        Dim typID As Integer
        Dim ID As Integer
        Dim pflID As Integer
        Dim personID As Integer
        Dim curID As Integer
        Dim rsOld As OleDbDataReader
        Dim i As Integer
        Dim cnt As Object
        Dim pfl As CBLBuilding.PeopleFileLinkDetails = New CBLBuilding.PeopleFileLinkDetails()

        ' cnt is an Object, so it is converted with CType wherever the events need it as an
        ' Integer count.
        cnt = GetTableCount("tblPeopleFileLink")
        i = 0
        rowNum = 0

        RaiseEvent PeopleStart("Copying building links...", CType(cnt, Integer))

        cmdTemp.CommandText = "SELECT * FROM tblPeopleFileLink"
        rsOld = cmdTemp.ExecuteReader()

        ' The reader stays open for the whole loop and is closed only after the last row.
        While rsOld.Read

            Try
                pflID = IIf(IsDBNull(rsOld.Item("ID")), 0, rsOld.Item("ID"))
                ' The new ID is the current maximum plus one, worked out again for each row, so it
                ' relies on the previous row's insert already being visible; with a maximum of 41
                ' the next record gets 42.
                ID = CBLCommon.MaxIDGet("tblPeopleFileLink", "ID") + 1
                curID = IIf(IsDBNull(rsOld.Item("PersonID")), 0, rsOld.Item("PersonID"))
                docID = IIf(IsDBNull(rsOld.Item("DocumentID")), 0, rsOld.Item("DocumentID"))
                typID = IIf(IsDBNull(rsOld.Item("DocumentTypeID")), 0, rsOld.Item("DocumentTypeID"))

                ' Track people
                Try
                    ' A person with no mapping makes this lookup throw, which is caught here
                    ' rather than by the outer handler.
                    personID = transPeople(curID)
                Catch ex As Exception
                    WriteToLog(String.Format("Missing person for link ID: {0} [Person ID: {1}]", pflID, curID), "", MCommon.eTypeLogMessage.Warning)
                    ' Skipped rows do not advance i or rowNum, so no PeopleRowConverted event is
                    ' raised for them.
                    Continue While
                End Try

                ' Track documents
                Try
                    linkID = transDocuments(docID)
                Catch ex As Exception
                    WriteToLog(String.Format("Missing document for link ID: {0} [Document ID: {1}]", pflID, docID), "", MCommon.eTypeLogMessage.Warning)
                    Continue While
                End Try

                ' A missing or null type (read as 0) is taken from the mapped document's own
                ' DocumentTypeID.
                If typID < 1 Then
                    Dim doc As CBLDoc.Document = docs.DocumentGet(typID, linkID)
                    typID = doc.DocumentTypeID
                End If

                ' The link is made before the detail record is written, so a failure after this
                ' point leaves the link in place while the row is logged as an error.
                link.Link(CBLLink.LinkTypeEnum.ltPeopleToDocument, personID, linkID, typID)

                pfl.ID = ID
                pfl.PersonID = personID
                pfl.DocumentID = linkID
                pfl.DocumentTypeID = typID

                ' Lookup IDs go through SetID with their translation tables, while MonthID below
                ' is copied unchanged.
                pfl.SurnameID = SetID(transSurname, IIf(IsDBNull(rsOld.Item("SurnameID")), 0, rsOld.Item("SurnameID")), "Surname")
                pfl.GivenID = SetID(transGiven, IIf(IsDBNull(rsOld.Item("GivenID")), 0, rsOld.Item("GivenID")), "Given")
                pfl.MonthID = IIf(IsDBNull(rsOld.Item("MonthID")), 0, rsOld.Item("MonthID"))
                pfl.CityID = SetID(transCities, IIf(IsDBNull(rsOld.Item("CityID")), 0, rsOld.Item("CityID")), "City")
                pfl.TownshipID = SetID(transTownship, IIf(IsDBNull(rsOld.Item("TownshipID")), 0, rsOld.Item("TownshipID")), "Township")
                pfl.CountyID = SetID(transCounty, IIf(IsDBNull(rsOld.Item("CountyID")), 0, rsOld.Item("CountyID")), "COUNTY")
                pfl.CountryID = SetID(transCountry, IIf(IsDBNull(rsOld.Item("CountryID")), 0, rsOld.Item("CountryID")), "Country")
                pfl.StreetID = SetID(transStreet, IIf(IsDBNull(rsOld.Item("StreetID")), 0, rsOld.Item("StreetID")), "Street")
                pfl.StateID = SetID(transState, IIf(IsDBNull(rsOld.Item("StateID")), 0, rsOld.Item("StateID")), "State")

                ' Null text columns become empty strings.
                pfl.Page = IIf(IsDBNull(rsOld.Item("Page")), "", rsOld.Item("Page"))
                pfl.Day = IIf(IsDBNull(rsOld.Item("Day")), "", rsOld.Item("Day"))
                pfl.Year = IIf(IsDBNull(rsOld.Item("Year")), "", rsOld.Item("Year"))
                pfl.AptSuite = IIf(IsDBNull(rsOld.Item("AptSuite")), "", rsOld.Item("AptSuite"))
                pfl.O_R = IIf(IsDBNull(rsOld.Item("O_R")), "", rsOld.Item("O_R"))
                pfl.DatePurchased = IIf(IsDBNull(rsOld.Item("DatePurchased")), "", rsOld.Item("DatePurchased"))
                pfl.PurchasedInstr = IIf(IsDBNull(rsOld.Item("PurchasedInstr")), "", rsOld.Item("PurchasedInstr"))
                pfl.PurchasePrice = IIf(IsDBNull(rsOld.Item("PurchasePrice")), "", rsOld.Item("PurchasePrice"))
                pfl.PurchasedFrom = IIf(IsDBNull(rsOld.Item("PurchasedFrom")), "", rsOld.Item("PurchasedFrom"))
                pfl.DateSold = IIf(IsDBNull(rsOld.Item("DateSold")), "", rsOld.Item("DateSold"))
                pfl.SalePrice = IIf(IsDBNull(rsOld.Item("SalePrice")), "", rsOld.Item("SalePrice"))
                pfl.SoldTo = IIf(IsDBNull(rsOld.Item("SoldTo")), "", rsOld.Item("SoldTo"))
                pfl.Improvments = IIf(IsDBNull(rsOld.Item("Improvments")), "", rsOld.Item("Improvments"))
                pfl.Remarks = IIf(IsDBNull(rsOld.Item("Remarks")), "", rsOld.Item("Remarks"))

                pfl.UpdateDate = IIf(IsDBNull(rsOld.Item("UpdateDate")), MCommon.GetDefDate(), rsOld.Item("UpdateDate"))
                pfl.UpdatedBy = IIf(IsDBNull(rsOld.Item("UpdatedBy")), "", rsOld.Item("UpdatedBy"))

                ' A record with no UpdatedBy is stamped with the current user and today's date,
                ' which replaces any stored UpdateDate.
                If String.IsNullOrEmpty(pfl.UpdatedBy) Then
                    pfl.UpdatedBy = MCommon.gstrUserName
                    pfl.UpdateDate = Now.Date
                End If

                ' pfl is one object reused for every row, and each field set above is reassigned
                ' on every pass.
                building.PFLDetailUpdate(typID, pfl)
                i += 1
                rowNum += 1
                RaiseEvent PeopleRowConverted(rowNum)

            Catch ex As Exception
                ' The log entry shows both the source row ID and the new ID that was attempted.
                Dim pflIDstr As String = pflID.ToString()
                WriteToLog(String.Format("Error processing person-building link record: {0}; new ID attempted:'{1}'.", pflIDstr, ID.ToString), ex.Message, MCommon.eTypeLogMessage.Error)
            End Try

        End While

        rsOld.Close()
        WriteToLog(String.Format("People-building links transfer completed. Records added: {0}", i), "", MCommon.eTypeLogMessage.Information)
        ' DoEvents lets pending UI messages run before the end event is raised.
        Application.DoEvents()
        RaiseEvent PeopleEnd(CType(cnt, Integer))
    End Sub

End Class
