Imports System.Data.OleDb

Partial Public Class cCloozDataAccess
    Implements IExtDataAccess

#Region "Merge Business/Photos and Document/Photos"

    ''' <summary>
    ''' Copies the business-to-photo/map links, as MergePPL does for people: the business, photo
    ''' and list IDs are translated, and a row whose business or photo was not brought over is
    ''' logged and skipped. Needs conMain open and the trans* dictionaries filled.
    ''' </summary>
    Private Sub MergeBPF()
        Dim cmd As OleDbCommand = conMain.CreateCommand
        Dim rdr As OleDbDataReader
        Dim intCount As Integer = 0
        Dim intLinkIDOri As Integer
        Dim intTypeID As Integer
        Dim oImageDetail As CBLImage.ImageDetail

        ' Every column is read by name from each row, so the source table must have each column
        ' named below, or that row fails and is logged.
        cmd.CommandText = "SELECT * FROM tblBusinessPhotoLink"
        rdr = cmd.ExecuteReader
        ' Each row is handled inside its own Try. A failing row is logged and skipped, and the
        ' loop goes on to the next row.
        Do While rdr.Read
            Try
                ' intLinkIDOri is declared outside the loop. If reading ID throws, the error log
                ' shows the previous row's link ID.
                intLinkIDOri = CInt(rdr("ID"))
                ' A null BusinessID becomes 0. When MergeBusinesses has filled transBusiness, 0
                ' maps to 0, so such a row passes the check below and links to business 0.
                Dim intBusinessIDOri As Integer = CInt(IIf(IsDBNull(rdr("BusinessID")), 0, rdr("BusinessID")))
                Dim intPhotoFileIDOri As Integer = CInt(IIf(IsDBNull(rdr("PhotoFileID")), 0, rdr("PhotoFileID")))
                intTypeID = CInt(IIf(IsDBNull(rdr("DocumentTypeID")), 0, rdr("DocumentTypeID")))
                If Not transBusiness.ContainsKey(intBusinessIDOri) Then
                    WriteToLog(String.Format("Missing business for link ID: {0} [Business ID: {1}]", intLinkIDOri, intBusinessIDOri), "", eTypeLogMessage.Warning)
                    ' Rows skipped here are not counted in intCount.
                    Continue Do
                End If
                If Not transPhotoFiles.ContainsKey(intPhotoFileIDOri) Then
                    WriteToLog(String.Format("Missing Photo for link ID: {0} [Photo ID: {1}]", intLinkIDOri, intPhotoFileIDOri), "", eTypeLogMessage.Warning)
                    Continue Do
                End If
                ' A DocumentTypeID of 0 or below is replaced by the type stored on the image. The
                ' image is looked up with the old (below 1) type and the translated photo ID.
                If intTypeID < 1 Then intTypeID = Me.image.ImageGet(intTypeID, transPhotoFiles(intPhotoFileIDOri)).DocumentTypeID

                ' The new ID is the target's current maximum plus one, read again for every row.
                ' For example, a maximum of 57 gives 58. The next row gets 59 only if this row is
                ' saved first.
                oImageDetail.ID = CBLCommon.MaxIDGet("tblBusinessPhotoLink", "ID") + 1
                oImageDetail.BusinessID = transBusiness(intBusinessIDOri)
                oImageDetail.PhotoFileID = transPhotoFiles(intPhotoFileIDOri)
                oImageDetail.DocumentTypeID = intTypeID
                ' Nulls become 0 before SetID, so each lookup receives a number, never DBNull.
                oImageDetail.SurnameID = Me.SetID(Me.transSurname, IIf(IsDBNull(rdr("SurnameID")), 0, rdr("SurnameID")), "Surname")
                oImageDetail.GivenID = Me.SetID(Me.transGiven, IIf(IsDBNull(rdr("GivenID")), 0, rdr("GivenID")), "Given")
                oImageDetail.StreetID = Me.SetID(Me.transStreet, IIf(IsDBNull(rdr("StreetID")), 0, rdr("StreetID")), "Street")
                oImageDetail.CityID = Me.SetID(Me.transCities, IIf(IsDBNull(rdr("CityID")), 0, rdr("CityID")), "City")
                oImageDetail.TownshipID = Me.SetID(Me.transTownship, IIf(IsDBNull(rdr("TownshipID")), 0, rdr("TownshipID")), "Township")
                oImageDetail.ParishID = Me.SetID(Me.transParish, IIf(IsDBNull(rdr("ParishID")), 0, rdr("ParishID")), "Parish")
                oImageDetail.CountyID = Me.SetID(Me.transCounty, IIf(IsDBNull(rdr("CountyID")), 0, rdr("CountyID")), "County")
                oImageDetail.StateID = Me.SetID(Me.transState, IIf(IsDBNull(rdr("StateID")), 0, rdr("StateID")), "States")
                oImageDetail.CountryID = Me.SetID(Me.transCountry, IIf(IsDBNull(rdr("CountryID")), 0, rdr("CountryID")), "Country")
                oImageDetail.PlaceID = Me.SetID(Me.transPlace, IIf(IsDBNull(rdr("PlaceID")), 0, rdr("PlaceID")), "Place")
                oImageDetail.RoleID = Me.SetID(Me.transRole, IIf(IsDBNull(rdr("RoleID")), 0, rdr("RoleID")), "Roles")
                ' Null text columns become empty strings.
                oImageDetail.Range = CStr(IIf(IsDBNull(rdr("Range")), "", rdr("Range")))
                oImageDetail.Township = CStr(IIf(IsDBNull(rdr("Township")), "", rdr("Township")))
                oImageDetail.Section = CStr(IIf(IsDBNull(rdr("Section")), "", rdr("Section")))
                oImageDetail.Latitude = CStr(IIf(IsDBNull(rdr("Latitude")), "", rdr("Latitude")))
                oImageDetail.Longtitude = CStr(IIf(IsDBNull(rdr("Longtitude")), "", rdr("Longtitude")))
                oImageDetail.Page = CStr(IIf(IsDBNull(rdr("Page")), "", rdr("Page")))
                oImageDetail.MapNo = CStr(IIf(IsDBNull(rdr("MapNo")), "", rdr("MapNo")))
                oImageDetail.Acres = CStr(IIf(IsDBNull(rdr("Acres")), "", rdr("Acres")))
                oImageDetail.Name = CStr(IIf(IsDBNull(rdr("Name")), "", rdr("Name")))
                oImageDetail.StreetNo = CStr(IIf(IsDBNull(rdr("StreetNo")), "", rdr("StreetNo")))
                oImageDetail.Remarks = CStr(IIf(IsDBNull(rdr("Remarks")), "", rdr("Remarks")))
                ' A null UpdateDate falls back to GetDefDate.
                oImageDetail.UpdateDate = CDate(IIf(IsDBNull(rdr("UpdateDate")), GetDefDate(), rdr("UpdateDate")))
                oImageDetail.UpdatedBy = CStr(IIf(IsDBNull(rdr("UpdatedBy")), "", rdr("UpdatedBy")))
                ' With no editor recorded, both fields become the current user and today's date,
                ' even when a source UpdateDate existed.
                If String.IsNullOrEmpty(oImageDetail.UpdatedBy) Then
                    oImageDetail.UpdatedBy = gstrUserName
                    oImageDetail.UpdateDate = Now.Date
                End If

                ' Only business photo and business map types are written and counted. The link is
                ' made before the detail record is saved.
                Select Case intTypeID
                    Case CInt(CBLDoc.DocTypeEnum.dtPhotoBus), CInt(CBLDoc.DocTypeEnum.dtMapBus)
                        ' The photo and business IDs are passed as strings.
                        image.Link(intTypeID, CStr(oImageDetail.PhotoFileID), CStr(oImageDetail.BusinessID))
                        image.ImageDetailUpdate(intTypeID, oImageDetail)
                        intCount = intCount + 1
                    Case Else
                        ' Unrecognized types are logged as warnings and not counted.
                        WriteToLog(String.Format("Some business map/photo link records had document types that were not recognized ID: {0}; Type: {1}.", intLinkIDOri, intTypeID), "DocumentType issue", eTypeLogMessage.Warning)
                End Select
            Catch ex As Exception
                WriteToLog(String.Format("Error processing business map/photo link record: {0}.", intLinkIDOri), ex.Message, eTypeLogMessage.Error)
            End Try
        Loop
        rdr.Close()
        ' The count covers only rows written by the photo/map branch.
        WriteToLog(String.Format("Business-Map/Photo links transfer completed. Records added: {0}", intCount), "", eTypeLogMessage.Information)
    End Sub

    ''' <summary>
    ''' Copies the digital-file links of documents, sources and repositories (tblDocPhotoLink):
    ''' the photo and the record it hangs on are translated by RefType; a link whose photo or
    ''' record was not brought over is logged and skipped.
    ''' </summary>
    Private Sub MergeDPL()
        Dim cmd As OleDbCommand = conMain.CreateCommand
        Dim rdr As OleDbDataReader
        Dim intCount As Integer = 0
        ' oLink is reused for every row. Each row overwrites the fields it reads before they are
        ' used.
        Dim oLink As CBLImage.DocPhotoLink
        Dim trans As Dictionary(Of Integer, Integer)

        cmd.CommandText = "SELECT * FROM tblDocPhotoLink"
        rdr = cmd.ExecuteReader
        Do While rdr.Read
            Try
                oLink.ID = CInt(rdr("ID"))
                oLink.RefType = CInt(IIf(IsDBNull(rdr("RefType")), 0, rdr("RefType")))
                oLink.RefID = CInt(IIf(IsDBNull(rdr("RefID")), 0, rdr("RefID")))
                oLink.PhotoFileID = CInt(IIf(IsDBNull(rdr("PhotoFileID")), 0, rdr("PhotoFileID")))
                oLink.Caption = CStr(IIf(IsDBNull(rdr("Caption")), "", rdr("Caption")))
                oLink.Description = CStr(IIf(IsDBNull(rdr("Description")), "", rdr("Description")))
                ' RefType picks the translation dictionary for RefID. For example, a Source link
                ' looks up its RefID in transSource.
                Select Case oLink.RefType
                    Case DigitalFilesView.eRefType.Document
                        trans = transDocuments
                    Case DigitalFilesView.eRefType.Source
                        trans = transSource
                    Case DigitalFilesView.eRefType.Repository
                        trans = transRepos
                    Case Else
                        ' An unknown RefType leaves trans as Nothing, which the check below treats
                        ' as a missing record.
                        trans = Nothing
                End Select
                ' OrElse stops at the first true test, so ContainsKey is never called on a Nothing
                ' dictionary.
                If trans Is Nothing OrElse Not trans.ContainsKey(oLink.RefID) OrElse Not transPhotoFiles.ContainsKey(oLink.PhotoFileID) Then
                    ' The warning shows the old IDs because translation happens only after this
                    ' check.
                    WriteToLog(String.Format("Missing record or file for digital file link ID: {0} [Type: {1}; Record ID: {2}; File ID: {3}]", oLink.ID, oLink.RefType, oLink.RefID, oLink.PhotoFileID), "", eTypeLogMessage.Warning)
                    Continue Do
                End If
                ' RefID and PhotoFileID are overwritten in place, so from here oLink carries the
                ' new IDs.
                oLink.RefID = trans(oLink.RefID)
                oLink.PhotoFileID = transPhotoFiles(oLink.PhotoFileID)
                ' A link counts as added only when DocPhotoLinkManage returns a value above 0.
                If image.DocPhotoLinkManage(frmMain.enmActionTypes.atAdd, oLink) > 0 Then intCount = intCount + 1
            Catch ex As Exception
                ' If reading ID failed, oLink.ID still holds the previous row's value.
                WriteToLog(String.Format("Error processing digital file link record: {0}.", oLink.ID), ex.Message, eTypeLogMessage.Error)
            End Try
        Loop
        rdr.Close()
        WriteToLog(String.Format("Digital file links transfer completed. Records added: {0}", intCount), "", eTypeLogMessage.Information)
    End Sub

#End Region

End Class
