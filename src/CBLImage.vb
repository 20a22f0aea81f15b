' Reads and writes photo file records, their links to people or businesses, and doc-photo link
' records through stored queries run on the shared command held by gclsDAClooz. Each method clears
' mcomCommand.Parameters, adds values in the order the target query expects, calls SPExecute, and
' usually clears the parameters again, so no call leaves values behind for the next one. Read
' methods take row 0 of table 0 and turn each DBNull into 0, an empty string or GetDefDate(). The
' document type decides which table set is used: dtPhoto and dtMap go to the people link queries,
' and dtPhotoBus and dtMapBus go to the business link queries. The two GetPFNCount overloads run
' their own command and count records that already use a given photo file name.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb

Public Class CBLImage

#Region "Constants - Stored Procs"
  ''' <summary>
  ''' Names of stored queries passed to SPExecute; the people and business link queries are not
  ''' listed here and are written inline in the methods below.
  ''' </summary>
  Public Const IMAGE_SP_INSERT As String = "qryPhotoFilesInsert"
  Public Const IMAGE_SP_UPDATE As String = "qryPhotoFilesUpdate"
  Public Const IMAGE_SP_DELETE As String = "qryPhotoFilesDeleteByID"

  ''' <summary>
  ''' GET_BY_ID is used by ImageGet and GET_MAX_ID by MaxDocIDGet.
  ''' </summary>
  Public Const IMAGE_SP_GET_BY_ID As String = "qryPhotoFilesGetByID"
  Public Const IMAGE_SP_GET_MAX_ID As String = "qryPhotoFilesGetMaxID"

  ''' <summary>
  ''' These three queries are used only by DocPhotoLinkManage; DocPhotoLinkGet names its query
  ''' inline.
  ''' </summary>
  Public Const DOCPHOTOLINK_SP_INSERT As String = "qryDocPhotoLinkInsert"
  Public Const DOCPHOTOLINK_SP_UPDATE As String = "qryDocPhotoLinkUpdate"
  Public Const DOCPHOTOLINK_SP_DELETE As String = "qryDocPhotoLinkDeleteByID"
#End Region

#Region "Structures"
  ''' <summary>
  ''' Fields match the columns read by ImageGet and the parameters written by ParametersFill;
  ''' Thumbnail is written on insert and update but ImageGet never reads it, so a fetched struct has
  ''' Thumbnail = Nothing.
  ''' </summary>
  Public Structure ImageStruct
    Dim PhotoFileID As Integer
    Dim PhotoFile As String
    Dim DocumentTypeID As Integer
    Dim MonthID As Integer
    Dim RepositoryID As Integer
    Dim SourceID As Integer
    Dim EventID As Integer
    Dim SubjectID As Integer
    Dim Day As String
    Dim Year As String
    Dim Description As String
    Dim File As String
    Dim Size As String
    Dim OriginalChk As Boolean
    Dim CopyChk As Boolean
    Dim NegChk As Boolean
    Dim DigitizedChk As Boolean
    Dim SlideChk As Boolean
    Dim FileType As String
    Dim Thumbnail As Byte()
    Dim UpdateDate As DateTime
    Dim UpdatedBy As String
  End Structure
  ''' <summary>
  ''' Holds one people-link or business-link row; only one of PersonID and BusinessID is filled,
  ''' depending on the document type used to load it.
  ''' </summary>
  Public Structure ImageDetail
    Dim ID As Integer
    Dim PersonID As Integer
    Dim BusinessID As Integer
    Dim PhotoFileID As Integer
    Dim DocumentTypeID As Integer
    Dim SurnameID As Integer
    Dim GivenID As Integer
    Dim Surname As String
    Dim GivenName As String
    Dim StreetID As Integer
    Dim CityID As Integer
    Dim TownshipID As Integer
    Dim ParishID As Integer
    Dim CountyID As Integer
    Dim StateID As Integer
    Dim CountryID As Integer
    Dim PlaceID As Integer
    Dim RoleID As Integer
    Dim Age As String
    Dim Range As String
    Dim Township As String
    Dim Section As String
    Dim Latitude As String
    ''' <summary>
    ''' The spelling matches the column and parameter names used in ImageDetailGet and
    ''' ImageDetailUpdate, so renaming it means changing those strings too.
    ''' </summary>
    Dim Longtitude As String
    Dim Page As String
    Dim MapNo As String
    Dim Acres As String
    Dim Name As String
    Dim Remarks As String
    Dim StreetNo As String
    Dim UpdateDate As DateTime
    Dim UpdatedBy As String
  End Structure
  ''' <summary>
  ''' Field order RefID, PhotoFileID, RefType, Caption, Description matches the order in which the
  ''' DocPhotoLink overload of ParametersFill adds them.
  ''' </summary>
  Public Structure DocPhotoLink
    Dim ID As Integer
    Dim RefID As Integer
    Dim PhotoFileID As Integer
    Dim RefType As Integer
    Dim Caption As String
    Dim Description As String
  End Structure
#End Region

#Region "Get Photo"
  ''' <summary>
  ''' DocumentType is not used here; the ID travels in the ArrayList passed to SPExecute rather than
  ''' on mcomCommand. If no row matches, Rows(0) throws and the Catch rethrows it to the caller.
  ''' </summary>
  Public Function ImageGet(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal ImageID As Integer) As ImageStruct
    Try
      Dim Parameters As New ArrayList
      Dim Parameter As OleDbParameter
      Dim dsImage As DataSet
      Dim mImage As New ImageStruct
      ' Clear the list of parameters
      gclsDAClooz.mcomCommand.Parameters.Clear()
      Parameter = New OleDbParameter(FieldNameToParamName("PhotoFileID"), ImageID)
      Parameters.Add(Parameter)
      ' Get the existing photo file (there is only one record - field is Primary Key)
      dsImage = gclsDAClooz.SPExecute(IMAGE_SP_GET_BY_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Parameters)
      ' Load the found records into the detail structure
      With dsImage.Tables(0).Rows(0)
        ' With Option Strict Off, the Object returned by IIf is converted to each field's type
        ' implicitly. A NULL column comes back as 0 or "", so callers cannot tell a stored NULL
        ' from a stored 0 or empty string.
        mImage.PhotoFileID = IIf(IsDBNull(.Item("PhotoFileID")), 0, .Item("PhotoFileID"))
        mImage.PhotoFile = IIf(IsDBNull(.Item("PhotoFile")), "", .Item("PhotoFile"))
        mImage.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
        mImage.MonthID = IIf(IsDBNull(.Item("MonthID")), 0, .Item("MonthID"))
        mImage.RepositoryID = IIf(IsDBNull(.Item("RepositoryID")), 0, .Item("RepositoryID"))
        mImage.SourceID = IIf(IsDBNull(.Item("SourceID")), 0, .Item("SourceID"))
        mImage.EventID = IIf(IsDBNull(.Item("EventID")), 0, .Item("EventID"))
        mImage.SubjectID = IIf(IsDBNull(.Item("SubjectID")), 0, .Item("SubjectID"))
        mImage.Day = IIf(IsDBNull(.Item("Day")), "", .Item("Day"))
        mImage.Year = IIf(IsDBNull(.Item("Year")), "", .Item("Year"))
        mImage.Description = IIf(IsDBNull(.Item("Description")), "", .Item("Description"))
        mImage.File = IIf(IsDBNull(.Item("File")), "", .Item("File"))
        mImage.Size = IIf(IsDBNull(.Item("Size")), "", .Item("Size"))
        ' The 0 default converts to False for the Boolean check fields.
        mImage.OriginalChk = IIf(IsDBNull(.Item("OriginalChk")), 0, .Item("OriginalChk"))
        mImage.CopyChk = IIf(IsDBNull(.Item("CopyChk")), 0, .Item("CopyChk"))
        mImage.NegChk = IIf(IsDBNull(.Item("NegChk")), 0, .Item("NegChk"))
        mImage.DigitizedChk = IIf(IsDBNull(.Item("DigitizedChk")), 0, .Item("DigitizedChk"))
        mImage.SlideChk = IIf(IsDBNull(.Item("SlideChk")), 0, .Item("SlideChk"))
        mImage.FileType = IIf(IsDBNull(.Item("FileType")), "", .Item("FileType"))
        ' A NULL UpdateDate is replaced by the value from GetDefDate() rather than by DateTime's
        ' default.
        mImage.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate(), .Item("UpdateDate"))
        mImage.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
      End With
      Return mImage
    Catch ex As Exception
      Throw ex
    End Try

  End Function

  ''' <summary>
  ''' The document type picks the people or business link query and decides which owner ID column is
  ''' read. Only the four photo and map types are handled.
  ''' </summary>
  Public Function ImageDetailGet(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As ImageDetail
    Try
      Dim Parameters As New ArrayList
      Dim Parameter As OleDbParameter
      Dim dsImage As DataSet
      Dim mImage As New ImageDetail
      ' Clear the list of parameters
      gclsDAClooz.mcomCommand.Parameters.Clear()
      Parameter = New OleDbParameter(FieldNameToParamName("ID"), ID)
      Parameters.Add(Parameter)
      ' Get the existing link (there is only one record - field is Primary Key)
      Select Case DocumentType
        Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
          dsImage = gclsDAClooz.SPExecute("qryPeoplePhotoLinkGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Parameters)
        Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
          dsImage = gclsDAClooz.SPExecute("qryBusinessPhotoLinkGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Parameters)
      End Select
      ' Load the found records into the detail structure
      With dsImage.Tables(0).Rows(0)
        mImage.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
        ' The row from the people query is read for PersonID and the row from the business query
        ' for BusinessID; the other field stays 0.
        Select Case DocumentType
          Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
            mImage.PersonID = IIf(IsDBNull(.Item("PersonID")), 0, .Item("PersonID"))
          Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
            mImage.BusinessID = IIf(IsDBNull(.Item("BusinessID")), 0, .Item("BusinessID"))
        End Select
        mImage.PhotoFileID = IIf(IsDBNull(.Item("PhotoFileID")), 0, .Item("PhotoFileID"))
        mImage.DocumentTypeID = IIf(IsDBNull(.Item("DocumentTypeID")), 0, .Item("DocumentTypeID"))
        mImage.SurnameID = IIf(IsDBNull(.Item("SurnameID")), 0, .Item("SurnameID"))
        mImage.GivenID = IIf(IsDBNull(.Item("GivenID")), 0, .Item("GivenID"))
        mImage.StreetID = IIf(IsDBNull(.Item("StreetID")), 0, .Item("StreetID"))
        mImage.CityID = IIf(IsDBNull(.Item("CityID")), 0, .Item("CityID"))
        mImage.TownshipID = IIf(IsDBNull(.Item("TownshipID")), 0, .Item("TownshipID"))
        mImage.ParishID = IIf(IsDBNull(.Item("ParishID")), 0, .Item("ParishID"))
        mImage.CountyID = IIf(IsDBNull(.Item("CountyID")), 0, .Item("CountyID"))
        mImage.StateID = IIf(IsDBNull(.Item("StateID")), 0, .Item("StateID"))
        mImage.CountryID = IIf(IsDBNull(.Item("CountryID")), 0, .Item("CountryID"))
        mImage.PlaceID = IIf(IsDBNull(.Item("PlaceID")), 0, .Item("PlaceID"))
        mImage.RoleID = IIf(IsDBNull(.Item("RoleID")), 0, .Item("RoleID"))
        mImage.Age = IIf(IsDBNull(.Item("Age")), "", .Item("Age"))
        mImage.Range = IIf(IsDBNull(.Item("Range")), "", .Item("Range"))
        mImage.Township = IIf(IsDBNull(.Item("Township")), "", .Item("Township"))
        mImage.Section = IIf(IsDBNull(.Item("Section")), "", .Item("Section"))
        mImage.Latitude = IIf(IsDBNull(.Item("Latitude")), "", .Item("Latitude"))
        mImage.Longtitude = IIf(IsDBNull(.Item("Longtitude")), "", .Item("Longtitude"))
        mImage.Page = IIf(IsDBNull(.Item("Page")), "", .Item("Page"))
        mImage.MapNo = IIf(IsDBNull(.Item("MapNo")), "", .Item("MapNo"))
        mImage.Acres = IIf(IsDBNull(.Item("Acres")), "", .Item("Acres"))
        mImage.Name = IIf(IsDBNull(.Item("Name")), "", .Item("Name"))
        mImage.StreetNo = IIf(IsDBNull(.Item("StreetNo")), "", .Item("StreetNo"))
        mImage.Remarks = IIf(IsDBNull(.Item("Remarks")), "", .Item("Remarks"))
        mImage.UpdateDate = IIf(IsDBNull(.Item("UpdateDate")), GetDefDate(), .Item("UpdateDate"))
        mImage.UpdatedBy = IIf(IsDBNull(.Item("UpdatedBy")), "", .Item("UpdatedBy"))
      End With
      Return mImage
    Catch ex As Exception
      Throw ex
    End Try

  End Function
  ''' <summary>
  ''' Puts the values straight on mcomCommand in a fixed order, because OleDb binds parameters by
  ''' position, not by name; moving an Add call shifts every later value into the wrong column.
  ''' Returns the count from SPExecute, cast with CInt.
  ''' </summary>
  Public Function ImageDetailUpdate(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal ImageDetail As ImageDetail) As Integer
    Dim lngRecs As Integer
    gclsDAClooz.mcomCommand.Parameters.Clear()
    With gclsDAClooz.mcomCommand.Parameters
      Select Case DocumentType
        Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
          ' For an Integer, Nothing means 0, so this IIf passes the field's value unchanged.
          .Add("@PersonID", IIf(ImageDetail.PersonID = Nothing, 0, ImageDetail.PersonID))
        Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
          .Add("@BusinessID", IIf(ImageDetail.BusinessID = Nothing, 0, ImageDetail.BusinessID))
      End Select

      .Add("@PhotoFileID", IIf(ImageDetail.PhotoFileID = Nothing, 0, ImageDetail.PhotoFileID))
      .Add("@DocumentTypeID", IIf(ImageDetail.DocumentTypeID = Nothing, 0, ImageDetail.DocumentTypeID))
      .Add("@SurnameID", IIf(ImageDetail.SurnameID = Nothing, 0, ImageDetail.SurnameID))
      .Add("@GivenID", IIf(ImageDetail.GivenID = Nothing, 0, ImageDetail.GivenID))
      .Add("@StreetID", IIf(ImageDetail.StreetID = Nothing, 0, ImageDetail.StreetID))
      .Add("@CityID", IIf(ImageDetail.CityID = Nothing, 0, ImageDetail.CityID))
      .Add("@TownshipID", IIf(ImageDetail.TownshipID = Nothing, 0, ImageDetail.TownshipID))
      .Add("@ParishID", IIf(ImageDetail.ParishID = Nothing, 0, ImageDetail.ParishID))
      .Add("@CountyID", IIf(ImageDetail.CountyID = Nothing, 0, ImageDetail.CountyID))
      .Add("@StateID", IIf(ImageDetail.StateID = Nothing, 0, ImageDetail.StateID))
      .Add("@CountryID", IIf(ImageDetail.CountryID = Nothing, 0, ImageDetail.CountryID))
      .Add("@PlaceID", IIf(ImageDetail.PlaceID = Nothing, 0, ImageDetail.PlaceID))
      .Add("@RoleID", IIf(ImageDetail.RoleID = Nothing, 0, ImageDetail.RoleID))
      ' Age is sent only for the people types, so the business query receives one parameter fewer,
      ' with RoleID followed directly by Range.
      If DocumentType = CBLDoc.DocTypeEnum.dtMap Or DocumentType = CBLDoc.DocTypeEnum.dtPhoto Then
        ' A String compared with Nothing is True for both Nothing and "", so an empty text field
        ' is stored as NULL. For example, Remarks = "" is sent as DBNull, and ImageDetailGet turns
        ' it back into "".
        .Add("@Age", IIf(ImageDetail.Age = Nothing, DBNull.Value, ImageDetail.Age))
      End If
      .Add("@Range", IIf(ImageDetail.Range = Nothing, DBNull.Value, ImageDetail.Range))
      .Add("@Township", IIf(ImageDetail.Township = Nothing, DBNull.Value, ImageDetail.Township))
      .Add("@Section", IIf(ImageDetail.Section = Nothing, DBNull.Value, ImageDetail.Section))
      .Add("@Latitude", IIf(ImageDetail.Latitude = Nothing, DBNull.Value, ImageDetail.Latitude))
      .Add("@Longtitude", IIf(ImageDetail.Longtitude = Nothing, DBNull.Value, ImageDetail.Longtitude))
      .Add("@Page", IIf(ImageDetail.Page = Nothing, DBNull.Value, ImageDetail.Page))
      .Add("@MapNo", IIf(ImageDetail.MapNo = Nothing, DBNull.Value, ImageDetail.MapNo))
      .Add("@Acres", IIf(ImageDetail.Acres = Nothing, DBNull.Value, ImageDetail.Acres))
      .Add("@Name", IIf(ImageDetail.Name = Nothing, DBNull.Value, ImageDetail.Name))
      .Add("@StreetNo", IIf(ImageDetail.StreetNo = Nothing, DBNull.Value, ImageDetail.StreetNo))
      .Add("@Remarks", IIf(ImageDetail.Remarks = Nothing, DBNull.Value, ImageDetail.Remarks))
      ' UpdateDate and UpdatedBy are passed as they are, with no mapping to NULL.
      .Add("@UpdateDate", ImageDetail.UpdateDate)
      .Add("@UpdatedBy", ImageDetail.UpdatedBy)
      ' Add the PK last
      .Add("@ID", IIf(ImageDetail.ID = Nothing, 0, ImageDetail.ID))
    End With

    ' SPExecute is called without a parameter list here, after mcomCommand has been filled
    ' directly above.
    Select Case DocumentType
      Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
        lngRecs = CInt(gclsDAClooz.SPExecute("qryPeoplePhotoLinkUpdate", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
        ' Update the alt surnames
        If ImageDetail.PersonID <> -1 Then
          UpdateAltSurnames(ImageDetail.PersonID)
        End If
      Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
        lngRecs = CInt(gclsDAClooz.SPExecute("qryBusinessPhotoLinkUpdate", COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
    End Select

    ' Clears the shared command so the next caller starts with no parameters.
    gclsDAClooz.mcomCommand.Parameters.Clear()
    Return lngRecs
  End Function
#End Region

  ''' <summary>
  ''' Runs only when the shared connection reports Open; otherwise it shows a message box and
  ''' returns 0, because RecCount is never set. Add and update build their parameters through the
  ''' ImageStruct overload of ParametersFill.
  ''' </summary>
  Public Function ImageManage(ByVal Actiontype As frmMain.enmActionTypes, ByVal Image As ImageStruct) As Integer
    Dim RecCount As Integer
    If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
      Try
        Select Case Actiontype
          Case frmMain.enmActionTypes.atAdd
            gclsDAClooz.mcomCommand.Parameters.Clear()
            ParametersFill(frmMain.enmActionTypes.atAdd, Image)
            RecCount = CInt(gclsDAClooz.SPExecute(IMAGE_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
            gclsDAClooz.mcomCommand.Parameters.Clear()
          Case frmMain.enmActionTypes.atUpdate
            ' Update the record in the table
            gclsDAClooz.mcomCommand.Parameters.Clear()
            ParametersFill(frmMain.enmActionTypes.atUpdate, Image)
            RecCount = CInt(gclsDAClooz.SPExecute(IMAGE_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
            gclsDAClooz.mcomCommand.Parameters.Clear()
          ' Dependent records are handled through DelectBaseRecords before the photo row is
          ' deleted, so that step always runs before the delete query.
          Case frmMain.enmActionTypes.atDelete
            ' Delect the base records
            DelectBaseRecords(BaseRecordsEnum.brPhotoFile, Image.PhotoFileID, CType(-1, CBLDoc.DocTypeEnum))
            ' Remove the record from the table (us SPExecute and send parameter)
            gclsDAClooz.mcomCommand.Parameters.Clear()
            ' Only the key is sent for a delete.
            gclsDAClooz.mcomCommand.Parameters.Add(FieldNameToParamName("PhotoFileID"), Image.PhotoFileID)
            ' Delete the location from the DB
            RecCount = CInt(gclsDAClooz.SPExecute(IMAGE_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
            ' Clear the parameters collection
            gclsDAClooz.mcomCommand.Parameters.Clear()
        End Select
      Catch ex As Exception
        Throw ex
      End Try
    Else
      ' No exception is raised here, so the caller sees a return value of 0.
      MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
    End If
    Return RecCount
  End Function
  ''' <summary>
  ''' Only appends to mcomCommand, so the caller must clear the parameters first. The key position
  ''' depends on the action, to fit each query's positional parameters: an insert sends PhotoFileID,
  ''' PhotoFile, …, UpdatedBy, and an update sends PhotoFile, …, UpdatedBy, PhotoFileID. Any action
  ''' other than add or update gets neither key.
  ''' </summary>
  Public Sub ParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal Image As ImageStruct)
    With gclsDAClooz.mcomCommand.Parameters
      If Actiontype = frmMain.enmActionTypes.atAdd Then
        .Add(FieldNameToParamName("PhotoFileID"), Image.PhotoFileID)
      End If
      .Add(FieldNameToParamName("PhotoFile"), Image.PhotoFile)
      .Add(FieldNameToParamName("DocumentTypeID"), Image.DocumentTypeID)
      .Add(FieldNameToParamName("MonthID"), Image.MonthID)
      .Add(FieldNameToParamName("RepositoryID"), Image.RepositoryID)
      .Add(FieldNameToParamName("SourceID"), Image.SourceID)
      .Add(FieldNameToParamName("EventID"), Image.EventID)
      .Add(FieldNameToParamName("SubjectID"), Image.SubjectID)
      .Add(FieldNameToParamName("Day"), Image.Day)
      .Add(FieldNameToParamName("Year"), Image.Year)
      .Add(FieldNameToParamName("Description"), Image.Description)
      .Add(FieldNameToParamName("File"), Image.File)
      .Add(FieldNameToParamName("Size"), Image.Size)
      .Add(FieldNameToParamName("OriginalChk"), Image.OriginalChk)
      .Add(FieldNameToParamName("CopyChk"), Image.CopyChk)
      .Add(FieldNameToParamName("NegChk"), Image.NegChk)
      .Add(FieldNameToParamName("DigitizedChk"), Image.DigitizedChk)
      .Add(FieldNameToParamName("SlideChk"), Image.SlideChk)
      .Add(FieldNameToParamName("FileType"), Image.FileType)
      ' Ensure thumbnail gets inserted as a long, binary variable
      .Add("@Thumbnail", Image.Thumbnail)
      ' UpdateDate and UpdatedBy follow the thumbnail in both the insert and the update order.
      .Add(FieldNameToParamName("UpdateDate"), Image.UpdateDate)
      .Add(FieldNameToParamName("UpdatedBy"), Image.UpdatedBy)
      If Actiontype = frmMain.enmActionTypes.atUpdate Then ' Add the PK for updates (PK not used for inserts)
        .Add(FieldNameToParamName("PhotoFileID"), Image.PhotoFileID)
      End If
    End With
  End Sub

  ''' <summary>
  ''' Returns the first column of the single result row. A NULL result, as MAX gives on an empty
  ''' table, becomes 0, and a closed connection shows a message and returns 0.
  ''' </summary>
  Public Function MaxDocIDGet() As Integer
    ' Get the max(PhotoFileID)
    Dim dsRS As New DataSet
    Dim lngMax As Integer
    If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
      Try
        gclsDAClooz.mcomCommand.Parameters.Clear()
        dsRS = gclsDAClooz.SPExecute(IMAGE_SP_GET_MAX_ID, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery)
        gclsDAClooz.mcomCommand.Parameters.Clear()
        lngMax = IIf(IsDBNull(dsRS.Tables(0).Rows(0).Item(0)), 0, dsRS.Tables(0).Rows(0).Item(0))
      Catch ex As Exception
        Throw ex
      End Try
    Else
      MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
    End If
    Return lngMax
  End Function

#Region "Link Functions"
  ''' <summary>
  ''' LinkFromID is a string and is sent as the PhotoFileID value. For a document type outside the
  ''' four handled, strPhoto stays Nothing, which VB treats as equal to String.Empty, so no query
  ''' runs and an empty DataSet with no tables is returned.
  ''' </summary>
  Public Function LinkDataGet(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal LinkFromID As String) As DataSet
    Dim objParams As New ArrayList
    Dim objParam As OleDbParameter
    Dim dsTab As New DataSet
    gclsDAClooz.mcomCommand.Parameters.Clear()
    objParam = New OleDbParameter(FieldNameToParamName("PhotoFileID"), LinkFromID)
    objParams.Add(objParam)
    ' Get the data for the related photos
    Dim strPhoto As String
    Select Case DocumentType
      Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
        strPhoto = "qryPeoplePhotoLinkGetByPhotoFileID"
      Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
        strPhoto = "qryBusinessPhotoLinkGetByPhotoFileID"
    End Select
    If strPhoto <> String.Empty Then
      dsTab = gclsDAClooz.SPExecute(strPhoto, COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, objParams)
    End If
    Return dsTab
  End Function

  ''' <summary>
  ''' Creates one people or business link row whose ID is one past the current maximum, for example
  ''' 42 when the highest ID in tblPeoplePhotoLink is 41. The values go on mcomCommand, and the
  ''' objParams list passed to SPExecute stays empty. CInt on a non-numeric LinkFromID or LinkToID
  ''' throws before the Try, so that error reaches the caller.
  ''' </summary>
  Public Function Link(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal LinkFromID As String, ByVal LinkToID As String) As Integer
    ' Generic function to link different docs to images (people, bus, etc)
    Dim lonRecs As Long
    lonRecs = 0
    Dim objParams As New ArrayList
    Dim objParam As New OleDbParameter
    ' Clear existing parameters
    gclsDAClooz.mcomCommand.Parameters.Clear()
    Dim strSP As String
    Dim pll As ImageDetail
    Select Case DocumentType
      Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
        pll.ID = MaxIDGet("tblPeoplePhotoLink", "ID") + 1
        pll.PhotoFileID = CInt(LinkFromID)
        pll.PersonID = CInt(LinkToID)
        pll.DocumentTypeID = CInt(DocumentType)
        With gclsDAClooz.mcomCommand.Parameters
          .Clear()
          .Add("@ID", pll.ID)
          .Add("@PersonID", pll.PersonID)
          .Add("@PhotoFileID", pll.PhotoFileID)
          ' Sends the enum value itself, the same value already stored in pll.DocumentTypeID.
          .Add("@DocumentTypeID", DocumentType)
        End With
        strSP = "qryPeoplePhotoLinkInsert"
      Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
        pll.ID = MaxIDGet("tblBusinessPhotoLink", "ID") + 1
        pll.PhotoFileID = CInt(LinkFromID)
        pll.BusinessID = CInt(LinkToID)
        pll.DocumentTypeID = CInt(DocumentType)
        With gclsDAClooz.mcomCommand.Parameters
          .Clear()
          .Add("@ID", pll.ID)
          .Add("@BusinessID", pll.BusinessID)
          .Add("@PhotoFileID", pll.PhotoFileID)
          .Add("@DocumentTypeID", DocumentType)
        End With
        strSP = "qryBusinessPhotoLinkInsert"
    End Select
    ' For an unhandled document type, strSP is Nothing, which VB compares as equal to
    ' String.Empty, so 0 is returned. Only OleDbException is caught, so a duplicate link returns 0
    ' while any other exception still propagates.
    Try
      ' This function can fail if the link already exists (throwing an error)
      If strSP <> String.Empty Then
        lonRecs = CLng(gclsDAClooz.SPExecute(strSP, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, objParams))
      Else
        lonRecs = 0
      End If
    Catch ex As OleDbException
      ' Do nothing - just trap the error
    End Try
    ' The Long count is narrowed back to Integer for the return value.
    Return CInt(lonRecs)
  End Function

  ''' <summary>
  ''' Deletes one link row by its ID from the people or business link table. Unlike Link, there is
  ''' no Try, so any database error reaches the caller.
  ''' </summary>
  Public Function UnLink(ByVal DocumentType As CBLDoc.DocTypeEnum, ByVal ID As Integer) As Integer
    Dim lonRecs As Long
    lonRecs = 0
    Dim objParams As New ArrayList
    Dim objParam As New OleDbParameter
    ' Clear existing parameters
    gclsDAClooz.mcomCommand.Parameters.Clear()
    objParam = New OleDbParameter(FieldNameToParamName("ID"), ID)
    objParams.Add(objParam)
    Dim strSP As String
    Select Case DocumentType
      Case CBLDoc.DocTypeEnum.dtPhoto, CBLDoc.DocTypeEnum.dtMap
        strSP = "qryPeoplePhotoLinkDeleteByID"
      Case CBLDoc.DocTypeEnum.dtPhotoBus, CBLDoc.DocTypeEnum.dtMapBus
        strSP = "qryBusinessPhotoLinkDeleteByID"
    End Select
    lonRecs = CLng(gclsDAClooz.SPExecute(strSP, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery, objParams))
    Return CInt(lonRecs)
  End Function

  ''' <summary>
  ''' Same read pattern as ImageGet: if the ID is missing, Rows(0) throws and the exception is
  ''' rethrown. NULL columns become 0 or "".
  ''' </summary>
  Public Function DocPhotoLinkGet(ByVal LinkID As Integer) As DocPhotoLink
    ' Retrieve the Link record with the ID provided
    Try
      Dim Parameters As New ArrayList
      Dim Parameter As OleDbParameter
      Dim dsLink As DataSet
      Dim mLink As New DocPhotoLink
      ' Clear the list of parameters
      gclsDAClooz.mcomCommand.Parameters.Clear()
      Parameter = New OleDbParameter(FieldNameToParamName("ID"), LinkID)
      Parameters.Add(Parameter)
      ' Get the existing Link (there is only one record - field is Primary Key)
      dsLink = gclsDAClooz.SPExecute("qryDocPhotoLinkGetByID", COLEDBDataAccess.CommandExecuteEnum.enmExecuteQuery, Parameters)
      ' Load the found records into the detail structure
      With dsLink.Tables(0).Rows(0)
        mLink.ID = IIf(IsDBNull(.Item("ID")), 0, .Item("ID"))
        mLink.RefID = IIf(IsDBNull(.Item("RefID")), 0, .Item("RefID"))
        mLink.PhotoFileID = IIf(IsDBNull(.Item("PhotoFileID")), 0, .Item("PhotoFileID"))
        mLink.RefType = IIf(IsDBNull(.Item("RefType")), 0, .Item("RefType"))
        mLink.Caption = IIf(IsDBNull(.Item("Caption")), "", .Item("Caption"))
        mLink.Description = IIf(IsDBNull(.Item("Description")), "", .Item("Description"))
      End With
      Return mLink
    Catch ex As Exception
      Throw ex
    End Try

  End Function

  ''' <summary>
  ''' Mirrors ImageManage, but a delete removes only the link row and has no dependent-record step
  ''' first. A closed connection shows a message and returns 0.
  ''' </summary>
  Public Function DocPhotoLinkManage(ByVal Actiontype As frmMain.enmActionTypes, ByVal Link As DocPhotoLink) As Integer
    Dim RecCount As Integer
    If gclsDAClooz.ConnectionStateGet = ConnectionState.Open Then
      Try
        Select Case Actiontype
          Case frmMain.enmActionTypes.atAdd
            ' Clear the list of parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()
            ' Overload resolution chooses the DocPhotoLink version of ParametersFill from the type
            ' of Link.
            ParametersFill(frmMain.enmActionTypes.atAdd, Link)
            RecCount = CInt(gclsDAClooz.SPExecute(DOCPHOTOLINK_SP_INSERT, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
            ' Clear the parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()
          Case frmMain.enmActionTypes.atUpdate
            ' Update the record in the table
            gclsDAClooz.mcomCommand.Parameters.Clear()
            ParametersFill(frmMain.enmActionTypes.atUpdate, Link)
            RecCount = CInt(gclsDAClooz.SPExecute(DOCPHOTOLINK_SP_UPDATE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
            ' Clear the parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()
          Case frmMain.enmActionTypes.atDelete
            ' Remove the record from the table
            gclsDAClooz.mcomCommand.Parameters.Clear()
            gclsDAClooz.mcomCommand.Parameters.Add(FieldNameToParamName("ID"), Link.ID)
            RecCount = CInt(gclsDAClooz.SPExecute(DOCPHOTOLINK_SP_DELETE, COLEDBDataAccess.CommandExecuteEnum.enmExecuteNonQuery))
            ' Clear the parameters
            gclsDAClooz.mcomCommand.Parameters.Clear()
        End Select
      Catch ex As Exception
        Throw ex
      End Try
    Else
      MsgBox("Connection to DB is not open", MsgBoxStyle.Exclamation, "Error")
    End If
    Return RecCount
  End Function

  ''' <summary>
  ''' Unlike the ImageStruct overload, the ID is never sent on insert. An insert passes five values,
  ''' and an update appends ID as a sixth, last value.
  ''' </summary>
  Public Sub ParametersFill(ByVal Actiontype As frmMain.enmActionTypes, ByVal Link As DocPhotoLink)
    With gclsDAClooz.mcomCommand.Parameters
      .Add(FieldNameToParamName("RefID"), Link.RefID)
      .Add(FieldNameToParamName("PhotoFileID"), Link.PhotoFileID)
      .Add(FieldNameToParamName("RefType"), Link.RefType)
      .Add(FieldNameToParamName("Caption"), Link.Caption)
      .Add(FieldNameToParamName("Description"), Link.Description)
      If Actiontype = frmMain.enmActionTypes.atUpdate Then ' Add the PK for updates (PK not used for inserts)
        .Add(FieldNameToParamName("ID"), Link.ID)
      End If
    End With
  End Sub
#End Region

#Region "Check if entry is required"
  Friend Function GetPFNCount(ByVal pfn As String) As Integer
    Dim cnt As Integer
    Dim cmd As OleDbCommand = gclsDAClooz.Connection.CreateCommand
    If String.IsNullOrEmpty(pfn) Then Return 0
    cmd.CommandText = "SELECT COUNT(*) FROM tblPhotoFiles WHERE PhotoFile = ?"
    cmd.Parameters.AddWithValue("@PhotoFile", pfn)
    ' ExecuteScalar returns Object, and Option Strict Off converts the COUNT(*) result to Integer.
    cnt = cmd.ExecuteScalar
    If IsDBNull(cnt) Then cnt = 0
    Return cnt
  End Function


  ''' <summary>
  ''' Counts other records using the name while one record is being edited. When the new name equals
  ''' the original ignoring case, that record's own row is subtracted: original "a.jpg", new "A.JPG"
  ''' and one matching row give 1 - 1 = 0. If the names differ, the count is returned unchanged. An
  ''' empty new name returns 0.
  ''' </summary>
  Friend Function GetPFNCount(ByVal pfn As String, ByVal OrigPfn As String) As Integer
    ' Compare the orig pfn with the new one
    Dim cnt As Integer = GetPFNCount(pfn)
    If Not String.IsNullOrEmpty(OrigPfn) Then
      If String.IsNullOrEmpty(pfn) Then Return 0
      If OrigPfn.ToLower = pfn.ToLower Then
        cnt -= 1
      End If
    End If
    Return cnt
  End Function
#End Region
End Class
