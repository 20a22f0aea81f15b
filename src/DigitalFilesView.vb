' Manages the list of files and web addresses attached to one record, shown in a GridEX grid,
' along with an optional preferred picture drawn in a PictureBox the caller supplies. It works in
' one of two modes, chosen by whether dsDataSet is set. LoadViewNew binds the grid to an in-memory
' PhotoLinkCollection for a record that has not been saved yet. LoadView and SaveAll bind it to a
' table filled by the qryDocPhotoGetAllByRefID stored procedure. The file dialog, drag and drop
' and paste-as-new-entry handlers classify input with DetermineType, pass it to AddFile, then
' refill the table, refetch the grid and call UpdateCount. In database mode one file row can be
' shared by many links, so RemoveFile deletes a file row only after its last link is gone, and
' cell edits are written back through CellUpdated.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.Form
Imports System.Windows.Forms.SendKeys
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.EditControls
Imports System.Globalization.CultureInfo
Imports System.IO

''' <summary>
''' LoadView or LoadViewNew must run before the buttons and menus are used, because those handlers
''' read mPicBox, photolinks and the grid binding that the load methods set.
''' </summary>
Public Class DigitalFilesView

    ''' <summary>
    ''' This is the grid's data source in in-memory mode. In database mode GetFileCollection
    ''' rebuilds it from the table, and SaveAll reads it to write the pending links.
    ''' </summary>
    Dim photolinks As PhotoLinkCollection
    ''' <summary>
    ''' This holds the cached count returned by AttachedFileCount. Only UpdateCount changes it, so
    ''' it lags behind the grid until UpdateCount runs.
    ''' </summary>
    Dim filecount As Integer = 0
    ''' <summary>
    ''' Full path of the picture chosen as primary; an empty string means none is chosen. It is
    ''' compared by exact string with a row's File value when that row is removed or picked again.
    ''' </summary>
    Dim prefPath As String = ""
    ''' <summary>
    ''' AddFile sets this in both modes. Nothing in this class clears it, so callers reset it
    ''' through ValueChange.
    ''' </summary>
    Dim datachanged As Boolean = False

    ''' <summary>
    ''' PictureShow resizes this caller's PictureBox and replaces its Image. The remove and primary
    ''' handlers clear its Image.
    ''' </summary>
    Private mPicBox As PictureBox = Nothing
    ''' <summary>
    ''' Mode switch. Nothing means in-memory mode over photolinks; otherwise Tables(0), renamed
    ''' tblPhotos, is the grid's data source.
    ''' </summary>
    Private dsDataSet As DataSet = Nothing
    ''' <summary>
    ''' Kept so that each later refill reruns the same stored procedure with the same RefID and
    ''' RefType after adds and removes.
    ''' </summary>
    Private daPhotos As OleDbDataAdapter
    ''' <summary>
    ''' Id of the record that owns the links. It stays -1 until a load method or SaveAll sets it.
    ''' </summary>
    Private mRefId As Integer = -1
    Dim mRefType As eRefType = eRefType.None
    ''' <summary>
    ''' Kind of record that owns the links. Its integer value is sent as the RefType parameter and
    ''' stored on each link, and only Document makes the description column visible.
    ''' </summary>
    Public Enum eRefType
        None = 0
        Document = 1
        Source = 2
        Repository = 3
    End Enum
    ''' <summary>
    ''' Only its Exited event is handled here, to put the cursor back to the default.
    ''' </summary>
    Private WithEvents mclsProcess As Process
    ''' <summary>
    ''' Next ID for an in-memory link. It starts at 0 and rises by one for each in-memory AddFile,
    ''' so IDs are unique within the view and RemoveFile can find an item with FindByID.
    ''' </summary>
    Private mSequence As Integer = 0
    Private mfilelinks As PhotoLinkCollection
    Public mtxtCustom As TextBox
    ''' <summary>
    ''' Bit 8 of DragEventArgs.KeyState is the Ctrl key flag. DragEnter tests it to choose Copy.
    ''' </summary>
    Private Const CtrlMask As Byte = 8

    ''' <summary>
    ''' Returns the value from the last UpdateCount call, not a live count of grid rows.
    ''' </summary>
    Public ReadOnly Property AttachedFileCount() As Integer
        Get
            Return filecount
        End Get
    End Property

    Public ReadOnly Property PreferredImage() As String
        Get
            Return prefPath
        End Get
    End Property

    ''' <summary>
    ''' In database mode each read rebuilds photolinks from the table and replaces the in-memory
    ''' collection.
    ''' </summary>
    Public ReadOnly Property FileLinks() As PhotoLinkCollection
        Get
            Return GetFileCollection()
        End Get
    End Property

    ''' <summary>
    ''' AddFile sets this to True whenever it stores a link. Callers read it to learn that something
    ''' changed and write it to reset the flag.
    ''' </summary>
    Public Property ValueChange() As Boolean
        Get
            Return datachanged
        End Get
        Set(ByVal Value As Boolean)
            datachanged = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the view in in-memory mode, for a record with no saved links; nothing touches the
    ''' database until SaveAll. The preferred image is cleared, and the grid is bound to the
    ''' supplied collection or, when none is given, to a new empty one.
    ''' </summary>
    Public Sub LoadViewNew(ByVal refid As Integer, _
            ByVal reftype As eRefType, _
            ByRef picbox As PictureBox, _
            Optional ByRef plinks As PhotoLinkCollection = Nothing)

        prefPath = ""

        mRefId = refid
        mRefType = reftype
        mPicBox = picbox
        ' The limit of 65535 lets long paths and descriptions be typed into the custom editor that
        ' InitCustomEdit hands to the grid.
        txtCustom.MaxLength = 65535
        txtCustom.TextAlign = HorizontalAlignment.Left

        ' populate datatable with photo ids for object
        If plinks Is Nothing Then
            photolinks = New PhotoLinkCollection
        Else
            photolinks = plinks
        End If

        If reftype = eRefType.Document Then
            Me.grdDigitalFiles.RootTable.Columns("keyDescription").Visible = True
        End If

        ' An empty data member binds the collection object itself rather than a named table.
        Me.grdDigitalFiles.SetDataBinding(photolinks, "")
        UpdateCount()

        ' enable row delete in gridex
        Me.grdDigitalFiles.AllowDelete = InheritableBoolean.True
        ' Deletion is enabled on both the grid and its root table. In-memory removal in
        ' btnDFRemove relies on grdDigitalFiles.Delete.
        Me.grdDigitalFiles.RootTable.AllowDelete = InheritableBoolean.True

    End Sub

    ''' <summary>
    ''' Opens the view in database mode, where every add, remove and cell edit is written straight
    ''' through AddFile, RemoveFile and the edit handlers. strpath becomes the preferred image path,
    ''' but the picture is not drawn here; PictureShow does that when called.
    ''' </summary>
    Public Sub LoadView(ByVal refid As Integer, _
            ByVal reftype As eRefType, ByRef picbox As PictureBox, _
            ByVal strpath As String)

        Dim dt As DataTable
        Dim cmd As OleDbCommand

        prefPath = strpath

        mRefId = refid
        mRefType = reftype
        mPicBox = picbox
        txtCustom.MaxLength = 65535
        txtCustom.TextAlign = HorizontalAlignment.Left

        cmd = New OleDbCommand
        dsDataSet = New DataSet

        ' change command to stored procedure, set property, call fill
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = MCommon.gclsDAClooz.Connection()
        cmd.CommandText = "qryDocPhotoGetAllByRefID"
        ' OLE DB binds parameters by position, not by name, so these two must stay in the order
        ' the procedure declares them.
        cmd.Parameters.AddWithValue("@RefID", refid)
        cmd.Parameters.AddWithValue("@RefType", CInt(reftype))
        daPhotos = New OleDbDataAdapter(cmd)

        dsDataSet.Tables.Add(New DataTable)
        daPhotos.Fill(dsDataSet.Tables(0))
        ' The name is set after Fill. Other methods find the table either by the name tblPhotos or
        ' as Tables(0), so it must remain the dataset's only table.
        dsDataSet.Tables(0).TableName = "tblPhotos"
        dt = dsDataSet.Tables(0)

        If reftype = eRefType.Document Then
            Me.grdDigitalFiles.RootTable.Columns("keyDescription").Visible = True
        End If

        ' Binding to the named table makes each grid row a DataRowView. Other handlers read its
        ' ID, RefID, RefType, File, FileType, Description and PhotoFileID columns by name.
        Me.grdDigitalFiles.SetDataBinding(dsDataSet, dt.TableName)
        UpdateCount()

    End Sub

    ''' <summary>
    ''' Loads a file into mPicBox and reshapes the box to the image's aspect ratio. It returns
    ''' quietly when there is no box, no path or no file on disk, and shows any load error in a
    ''' message box.
    ''' </summary>
    Public Sub PictureShow(ByVal FilePath As String)
        Dim bmpImage As Image
        Dim decDivisor As Double

        Try
            ' Load the specified file into the Picture
            ' property of the form.
            If mPicBox Is Nothing Then
                Return
            End If
            If String.IsNullOrEmpty(FilePath) Then
                Return
            End If
            If Not IO.File.Exists(FilePath) Then
                Return
            End If
            ' Image.FromFile keeps the file open until the image is disposed. For this reason the
            ' previous image is disposed below before it is replaced.
            bmpImage = Image.FromFile(FilePath)

            ' Resize the control can contain picture
            ' without changing the picture's aspect ratio.
            If bmpImage.Height > bmpImage.Width Then
                decDivisor = bmpImage.Height / mPicBox.Height
                mPicBox.Width = CInt(bmpImage.Width / decDivisor)
            Else
                decDivisor = bmpImage.Width / mPicBox.Width
                mPicBox.Height = CInt(bmpImage.Height / decDivisor)
            End If

            ' Use the PictureBox's SizeMode property
            ' to resize the PictureBox and its client
            ' area to contain the image.
            mPicBox.SizeMode = PictureBoxSizeMode.StretchImage
            ' The client size comes from the same divisor, so StretchImage fills exactly an area
            ' with the image's own proportions.
            mPicBox.ClientSize = New Size( _
                CInt(bmpImage.Width / decDivisor), _
                CInt(bmpImage.Height / decDivisor))
            If mPicBox.Image IsNot Nothing Then mPicBox.Image.Dispose()
            mPicBox.Image = bmpImage

        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: Can't open image file " & FilePath, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Stores one link. In in-memory mode it appends a PhotoLink with the next sequence ID. In
    ''' database mode it reuses the tblPhotoFiles row whose File equals the path, or creates one,
    ''' and then adds a link row for mRefId and mRefType. An empty path or type adds nothing, which
    ''' is how DetermineType's empty result is turned away. Callers must refill the table and the
    ''' grid themselves.
    ''' </summary>
    Private Sub AddFile(ByVal path As String, _
            ByVal ftype As String, _
            ByVal desc As String)

        Dim docphotoItem As CBLImage.DocPhotoLink
        Dim objImage As CBLImage
        Dim imageItem As CBLImage.ImageStruct

        Dim cmd As OleDbCommand
        Dim rData As OleDbDataReader
        ' -1 means no existing file row was found, so a new one is created below.
        Dim photoID As Integer = -1

        objImage = New CBLImage()

        ' don't add path if null or empty
        If String.IsNullOrEmpty(path) Then
            Exit Sub
        End If
        If ftype = "" Then Exit Sub

        If dsDataSet Is Nothing Then
            ' if no dataset then use datatable
            Dim plMember As New PhotoLink
            plMember.File = path
            plMember.RefType = mRefType
            plMember.ID = mSequence
            plMember.FileType = ftype
            plMember.Description = desc
            photolinks.Add(plMember)
            mSequence += 1
            datachanged = True
            Exit Sub
        Else
            cmd = gclsDAClooz.Connection.CreateCommand
            ' This is an exact match on the stored path, so the same file written a different way
            ' gets a row of its own.
            cmd.CommandText = "SELECT PhotoFileID FROM tblPhotoFiles WHERE File= ?"
            cmd.Parameters.AddWithValue("@File", path)
            rData = cmd.ExecuteReader
            ' Only the first matching row is used; the loop exits after one read.
            While rData.Read()
                photoID = CInt(rData("PhotoFileID"))
                Exit While
            End While
            rData.Close()
            If photoID < 0 Then
                ' The new file row's ID is one above the value MaxDocIDGet returns, and the link
                ' row below reuses it.
                imageItem.PhotoFileID = objImage.MaxDocIDGet + 1
                photoID = imageItem.PhotoFileID
                ' No file content is stored; the row only holds the path.
                imageItem.PhotoFile = "" ' blank (no blob)
                imageItem.File = path
                imageItem.FileType = ftype
                imageItem.DocumentTypeID = 97
                imageItem.UpdateDate = Now.Date()
                imageItem.UpdatedBy = MCommon.gstrUserName
                ' Thumbnails are made only for pictures that exist on disk. Websites and documents
                ' get none.
                If ftype = "Picture" And File.Exists(path) Then
                    imageItem.Thumbnail = cDBImage.CreateThumbnailBytes(path, 100)
                End If
                objImage.ImageManage(frmMain.enmActionTypes.atAdd, imageItem)
            End If

            ' add record to link table
            docphotoItem.Caption = ""
            ' The link row always takes this view's record id and type and the file row ID found
            ' or created above, so several records can point at one file row.
            docphotoItem.Description = desc
            docphotoItem.RefID = mRefId
            docphotoItem.PhotoFileID = photoID
            docphotoItem.RefType = mRefType
            objImage.DocPhotoLinkManage(frmMain.enmActionTypes.atAdd, docphotoItem)
            datachanged = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes one link. In in-memory mode, id is the PhotoLink ID and the item is dropped from
    ''' photolinks. In database mode, id is the link row ID; after that link is deleted, file row
    ''' PhotoID is also deleted once no business, people or document link still uses it. A negative
    ''' PhotoID, passed for websites and rows without a file ID, skips that check.
    ''' </summary>
    Private Sub RemoveFile(ByVal id As Integer, _
            ByVal PhotoID As Integer)

        Dim docphotoitem As CBLImage.DocPhotoLink
        Dim objImage As CBLImage
        Dim imageItem As CBLImage.ImageStruct
        Dim linkItem As PhotoLink
        Dim cmd As OleDbCommand
        Dim intCount As Integer

        objImage = New CBLImage()

        ' remove file from link table
        If dsDataSet Is Nothing Then
            ' if no dataset then use datatable
            linkItem = photolinks.FindByID(id)
            If linkItem IsNot Nothing Then
                photolinks.Remove(linkItem)
            End If
            Exit Sub
        Else
            docphotoitem.ID = id
            objImage.DocPhotoLinkManage(frmMain.enmActionTypes.atDelete, docphotoitem)

            ' if no more links with photoid then remove from photo table
            If PhotoID < 0 Then Exit Sub
            intCount = 0
            cmd = gclsDAClooz.Connection.CreateCommand
            ' The link delete above must run before these counts, or this record's own link would
            ' keep the total above zero.
            cmd.CommandText = "SELECT COUNT(*) FROM tblBusinessPhotoLink WHERE PhotoFileID=" & PhotoID.ToString
            intCount = CInt(cmd.ExecuteScalar)
            cmd.CommandText = "SELECT COUNT(*) FROM tblPeoplePhotoLink WHERE PhotoFileID=" & PhotoID.ToString
            intCount += cmd.ExecuteScalar
            cmd.CommandText = "SELECT COUNT(*) FROM tblDocPhotoLink WHERE PhotoFileID=" & PhotoID.ToString
            intCount += cmd.ExecuteScalar
            ' Example: a file linked to one business record and to this record leaves a total of 1
            ' after this link is gone, so its file row stays. The row is removed only when all
            ' three counts add up to 0.
            If intCount = 0 Then
                imageItem.PhotoFileID = PhotoID
                objImage.ImageManage(frmMain.enmActionTypes.atDelete, imageItem)
            End If
        End If

    End Sub


    ''' <summary>
    ''' In in-memory mode it returns photolinks, or an empty collection when there is none. In
    ''' database mode it rebuilds photolinks from Tables(0), copying only File, FileType and
    ''' Description (a null description becomes an empty string), and the rebuilt collection
    ''' replaces the field.
    ''' </summary>
    Private Function GetFileCollection() As PhotoLinkCollection
        Dim gName As PhotoLink

        If dsDataSet Is Nothing Then
            If photolinks IsNot Nothing Then
                GetFileCollection = photolinks
            Else
                GetFileCollection = New PhotoLinkCollection
            End If
            Exit Function
        End If

        photolinks = New PhotoLinkCollection
        Dim rowReader As DataTableReader = dsDataSet.Tables(0).CreateDataReader

        While rowReader.Read()
            gName = New PhotoLink
            gName.File = CStr(rowReader("File"))
            gName.FileType = CStr(rowReader("FileType"))
            gName.Description = CStr(IIf(IsDBNull(rowReader("Description")), "", _
                rowReader("Description")))
            photolinks.Add(gName)
        End While

        GetFileCollection = photolinks
    End Function

    ''' <summary>
    ''' Opens the selected row's file through MCommon.DisplayImage. Database-mode rows are read by
    ''' column name; in-memory rows are PhotoLink objects reached through late binding on
    ''' DataRow.File.
    ''' </summary>
    Private Sub btnDFView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDFView.Click

        Dim strName As String
        Dim intRow As Integer

        intRow = grdDigitalFiles.Row

        Try
            intRow = grdDigitalFiles.Row
            If intRow >= 0 Then
                If dsDataSet IsNot Nothing Then
                    strName = grdDigitalFiles.GetRow(intRow).DataRow("File").ToString()
                Else
                    strName = CStr(grdDigitalFiles.GetRow(intRow).DataRow.File)
                End If
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
        MCommon.DisplayImage(strName)
    End Sub

    Private Function DetermineType(ByVal path As String) As String
        ' check it first, pull it out
        Dim strExt As String = ""
        If String.IsNullOrEmpty(path) Then
            Return ""
        End If

        If path.ToLower.StartsWith("http") Or path.ToLower.StartsWith("www.") Then
            Return "Website"
        End If

        ' Only paths that exist when checked get through, so a path to a file that has since moved
        ' can neither be added nor typed in.
        If IO.File.Exists(path) Then
            strExt = IO.Path.GetExtension(path).ToUpper()
            If strExt = ".BMP" Or strExt = ".JPG" Or strExt = ".JPEG" Or strExt = ".GIF" Or _
                    strExt = ".PNG" Or strExt = ".TIF" Or strExt = ".WMF" Then
                Return "Picture"
            Else
                Return "Document"
            End If
        Else
            MessageBox.Show("Invalid file path or web address", _
                "Digital Files Error", MessageBoxButtons.OK, _
                MessageBoxIcon.Warning)
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Adds each link in plCollection through AddFile using its stored FileType, so DetermineType
    ''' and its disk check are not applied. The table and grid are refreshed once, after all the
    ''' adds.
    ''' </summary>
    Public Sub InsertCollection(ByRef plCollection As PhotoLinkCollection)

        Dim afile As PhotoLink
        For Each afile In plCollection
            AddFile(afile.File, afile.FileType, afile.Description)
        Next

        If dsDataSet IsNot Nothing Then
            ' Clear then Fill reloads from the stored procedure, so new rows appear with their
            ' database ID and PhotoFileID.
            dsDataSet.Tables("tblPhotos").Clear()
            daPhotos.Fill(dsDataSet.Tables("tblPhotos"))
        End If
        ' Refetch reloads the grid from its data source and Refresh repaints it. UpdateCount comes
        ' last because in database mode it counts grid rows.
        Me.grdDigitalFiles.Refetch()
        Me.grdDigitalFiles.Refresh()
        UpdateCount()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog leaves FileName empty, and the handler exits. A path DetermineType
    ''' rejects reaches AddFile with an empty type, which adds nothing, yet the grid is still
    ''' refreshed.
    ''' </summary>
    Private Sub btnDFNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDFNew.Click, NewFileToolStripMenuItem.Click
        Dim strPath As String
        Dim dlgFiles As New OpenFileDialog

        Try
            dlgFiles.Title = "Select file to be added to list"
            dlgFiles.Filter = "All files (*.*)|*.*|Image Files(*.BMP;*.JPG;*.JPEG;*.PNG;*.WMF;*.GIF;*.TIF)|*.BMP;*.JPG;*.JPEG;*.PNG;*.WMF;*.GIF;*.TIF"
            dlgFiles.ShowDialog()
            strPath = dlgFiles.FileName()
            If strPath = "" Then Exit Sub

            AddFile(strPath, DetermineType(strPath), "")
            If dsDataSet IsNot Nothing Then
                dsDataSet.Tables("tblPhotos").Clear()
                daPhotos.Fill(dsDataSet.Tables("tblPhotos"))
            End If
            Me.grdDigitalFiles.Refetch()
            Me.grdDigitalFiles.Refresh()
            UpdateCount()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub mclsProcess_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles mclsProcess.Exited
        Try
            Me.Cursor = Cursors.Default
        Catch exErr As Exception
            Me.Cursor = Cursors.Default
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & exErr.TargetSite.ReflectedType.Name & "." & _
                exErr.TargetSite.Name & vbCrLf & "Description: " & exErr.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected row. In database mode it reads the link from the bound DataRow and
    ''' calls RemoveFile, passing -1 for websites and for rows with a null PhotoFileID so their file
    ''' row is left alone. In in-memory mode it deletes the grid row through the grid and does not
    ''' call RemoveFile.
    ''' </summary>
    Private Sub btnDFRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDFRemove.Click, DeleteToolStripMenuItem.Click
        Dim strFile As String
        Dim strType As String
        Dim intID As Integer
        Dim intPhotoID As Integer
        Dim intRefType As Integer
        Dim intRow As Integer
        Dim drDataRow As System.Data.DataRow = Nothing

        intRow = grdDigitalFiles.Row
        If intRow < 0 Then Exit Sub

        If dsDataSet IsNot Nothing Then
            drDataRow = CType(grdDigitalFiles.GetRow(intRow).DataRow.Row, System.Data.DataRow)
            intID = CInt(drDataRow.Item("ID"))
            intRefType = CInt(drDataRow.Item("RefType"))
            strType = CStr(drDataRow.Item("FileType"))
            strFile = CStr(drDataRow.Item("File"))
            If strType = "Website" Then
                intPhotoID = -1
            Else
                intPhotoID = CInt(IIf(IsDBNull(drDataRow.Item("PhotoFileID")), -1, _
                    drDataRow.Item("PhotoFileID")))
            End If
            ' remove the image file and photolink (if not bound to other objects)
            RemoveFile(intID, intPhotoID)
        Else
            intID = CInt(grdDigitalFiles.GetRow(intRow).DataRow.ID)
            strFile = grdDigitalFiles.GetRow(intRow).DataRow.File.ToString()
            intPhotoID = -1
            Dim gxRow As Janus.Windows.GridEX.GridEXRow = grdDigitalFiles.GetRow(intRow)
            grdDigitalFiles.Delete()
        End If

        ' if this was the preferred photo then clear it
        If strFile = prefPath Then
            prefPath = String.Empty
            If mPicBox.Image IsNot Nothing Then mPicBox.Image.Dispose()
            mPicBox.Image = Nothing
        End If

        ' update gridex datasource
        If dsDataSet IsNot Nothing Then
            dsDataSet.Tables("tblPhotos").Clear()
            daPhotos.Fill(dsDataSet.Tables("tblPhotos"))
        End If
        Me.grdDigitalFiles.Refetch()
        Me.grdDigitalFiles.Refresh()
        UpdateCount()
    End Sub

    ''' <summary>
    ''' Calls RemoveFile for every grid row, using the same photo id rules as btnDFRemove. Unlike
    ''' the button handlers, it does not refill the table, refresh the grid or update the count, so
    ''' callers must do that afterwards.
    ''' </summary>
    Public Sub ClearList()
        Dim id As Integer
        Dim photoID As Integer
        Dim strType As String
        Dim intRefType As Integer
        Dim gxRow As GridEXRow
        Dim drDataRow As System.Data.DataRow = Nothing

        For Each gxRow In grdDigitalFiles.GetRows()

            If dsDataSet IsNot Nothing Then
                drDataRow = CType(gxRow.DataRow.Row, System.Data.DataRow)
                id = CInt(drDataRow.Item("ID"))
                strType = CStr(drDataRow.Item("FileType"))
                intRefType = CInt(drDataRow.Item("RefType"))
                If strType = "Website" Then
                    photoID = -1
                Else
                    photoID = CInt(IIf(IsDBNull(drDataRow.Item("PhotoFileID")), -1, _
                        drDataRow.Item("PhotoFileID")))
                End If

                ' remove the image file and photolink (if not bound to other objects)
            Else
                id = CInt(gxRow.DataRow.ID)
                intRefType = CInt(gxRow.DataRow.RefType)
                photoID = -1
            End If

            RemoveFile(id, photoID)
        Next
    End Sub

    ''' <summary>
    ''' Moves an in-memory list into the database once the record has an id. It switches to database
    ''' mode by building dsDataSet and daPhotos, sends each pending link in photolinks through
    ''' AddFile, and finally rebinds the grid to tblPhotos.
    ''' </summary>
    Public Sub SaveAll(ByVal refid As Integer)
        Dim blnError As Boolean = False
        Dim cmd As OleDbCommand
        Dim gName As PhotoLink
        Dim strError As String = ""
        Dim drDataRow As System.Data.DataRow = Nothing

        mRefId = refid

        ' populate datatable with photo ids for object
        cmd = New OleDbCommand
        ' dsDataSet must be set before the loop, because AddFile chooses database mode only when
        ' it is not Nothing. Otherwise AddFile would append to photolinks while the loop is
        ' iterating over it.
        dsDataSet = New DataSet

        ' change command to stored procedure, set property, call fill
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Connection = MCommon.gclsDAClooz.Connection()
        cmd.CommandText = "qryDocPhotoGetAllByRefID"
        cmd.Parameters.AddWithValue("@RefID", mRefId)
        cmd.Parameters.AddWithValue("@RefType", mRefType)
        daPhotos = New OleDbDataAdapter(cmd)

        dsDataSet.Tables.Add(New DataTable)
        ' This first fill gives tblPhotos its columns before the loop. The table is cleared and
        ' filled again after the adds so the new links appear.
        daPhotos.Fill(dsDataSet.Tables(0))
        dsDataSet.Tables(0).TableName = "tblPhotos"

        For Each gName In photolinks
            ' Errors are caught per item so one failing link does not stop the rest, but only the
            ' last message is kept. Example: with three links where only the second fails, the
            ' first and third are still saved and the warning shows the second's error.
            Try
                AddFile(gName.File, gName.FileType, _
                    gName.Description)
            Catch ex As Exception
                blnError = True
                strError = ex.Message
            End Try
        Next

        dsDataSet.Tables("tblPhotos").Clear()
        daPhotos.Fill(dsDataSet.Tables("tblPhotos"))
        Me.grdDigitalFiles.SetDataBinding(dsDataSet, "tblPhotos")
        UpdateCount()

        If blnError Then
            MessageBox.Show("Error on writing file paths to database: " & vbCrLf & strError, _
                "Digital Files Error", MessageBoxButtons.OK, _
                MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Toggles the preferred picture. Picking the row that is already preferred clears the
    ''' preference and the picture box. A Picture row becomes preferred and is drawn by PictureShow.
    ''' Any other type gets a warning and the preference stays as it was.
    ''' </summary>
    Private Sub btnDFPrimary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDFPrimary.Click, SelectPictureAsPrimaryToolStripMenuItem.Click
        Dim strPath As String
        Dim strType As String
        Dim intRow As Integer
        Dim drDataRow As System.Data.DataRow = Nothing

        Try
            intRow = grdDigitalFiles.Row()
            If intRow < 0 Then Exit Sub

            If dsDataSet IsNot Nothing Then
                drDataRow = CType(grdDigitalFiles.GetRow(intRow).DataRow.Row, System.Data.DataRow)
                strPath = CStr(drDataRow.Item("File"))
                strType = CStr(drDataRow.Item("FileType"))
            Else
                strPath = CStr(grdDigitalFiles.GetRow(intRow).DataRow.File)
                strType = CStr(grdDigitalFiles.GetRow(intRow).DataRow.FileType)
            End If

            If strPath = prefPath Then
                ' reset to none since user clicked again
                prefPath = ""
                If mPicBox.Image IsNot Nothing Then mPicBox.Image.Dispose()
                mPicBox.Image = Nothing
                Exit Sub
            End If

            If strType = "Picture" Then
                ' set to selected image
                prefPath = strPath
                PictureShow(prefPath)
            Else
                MessageBox.Show("Only pictures can be selected for initial display", _
                    "Invalid Selection", MessageBoxButtons.OK, _
                    MessageBoxIcon.Warning)
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Works like btnDFView, except that in in-memory mode it takes the item at the same index in
    ''' photolinks, with a bounds check, so it relies on grid rows being in collection order.
    ''' </summary>
    Private Sub grdDigitalFiles_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDigitalFiles.DoubleClick, ViewItemToolStripMenuItem.Click
        Dim strName As String
        Dim intRow As Integer

        Try
            intRow = grdDigitalFiles.Row
            If intRow >= 0 Then
                If dsDataSet IsNot Nothing Then
                    strName = grdDigitalFiles.GetRow(intRow).DataRow("File").ToString()
                ElseIf photolinks IsNot Nothing Then
                    If intRow >= photolinks.Count Then Exit Sub
                    strName = photolinks.Item(intRow).File
                Else
                    Exit Sub
                End If
            End If
        Catch exErr As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & _
                   exErr.TargetSite.ReflectedType.Name & "." & _
                   exErr.TargetSite.Name & vbCrLf & _
                   "Description: " & exErr.Message, _
                   MsgBoxStyle.Critical, _
                   "Error")
            Exit Sub
        End Try
        MCommon.DisplayImage(strName)
    End Sub

    ''' <summary>
    ''' In database mode it counts grid rows, so it must run after Refetch. In in-memory mode it
    ''' uses the collection count. When neither source exists, filecount keeps its old value.
    ''' </summary>
    Private Sub UpdateCount()
        If Not (dsDataSet Is Nothing) Then
            filecount = grdDigitalFiles.GetRows.Length
        ElseIf photolinks IsNot Nothing Then
            filecount = photolinks.Count
        End If
    End Sub

    ''' <summary>
    ''' Accepts dropped items. The formats are tried in the order file list, string, Unicode text,
    ''' plain text, and only the first one present is used. A file list can add several files, each
    ''' classified by DetermineType; rejected ones are skipped without stopping the rest. After any
    ''' add, the grid is switched to edit mode, the table is refilled and the count is updated.
    ''' </summary>
    Private Sub grdDigitalFiles_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) _
            Handles grdDigitalFiles.DragDrop
        Dim blnUpdated As Boolean
        Dim aeffect As DragDropEffects
        Dim theData As String
        Dim strType As String
        Dim strFiles As String()
        Try
            blnUpdated = False
            aeffect = e.AllowedEffect
            strFiles = CType(e.Data.GetFormats(), String())
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                ' open file or web page as file
                strFiles = CType(e.Data.GetData(DataFormats.FileDrop), String())
                For Each theData In strFiles
                    strType = DetermineType(theData)
                    If strType <> "" Then
                        AddFile(theData, strType, "")
                        blnUpdated = True
                    End If
                Next theData
            ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
                ' open file as file
                theData = CStr(e.Data.GetData(DataFormats.StringFormat).ToString())
                strType = DetermineType(theData)
                If strType <> "" Then
                    AddFile(theData, strType, "")
                    blnUpdated = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.UnicodeText) Then
                ' open file as file
                theData = CStr(e.Data.GetData(DataFormats.UnicodeText))
                strType = DetermineType(theData)
                If strType <> "" Then
                    AddFile(theData, strType, "")
                    blnUpdated = True
                End If
            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
                ' can be text or html text
                theData = CStr(e.Data.GetData(DataFormats.Text))
                strType = DetermineType(theData)
                If strType <> "" Then
                    AddFile(theData, strType, "")
                    blnUpdated = True
                End If
            End If
            If blnUpdated Then
                If Me.grdDigitalFiles.EditMode = EditMode.EditOff Then
                    Me.grdDigitalFiles.EditMode = EditMode.EditOn
                End If
                If dsDataSet IsNot Nothing Then
                    dsDataSet.Tables("tblPhotos").Clear()
                    daPhotos.Fill(dsDataSet.Tables("tblPhotos"))
                End If
                Me.grdDigitalFiles.Refetch()
                Me.grdDigitalFiles.Refresh()
                UpdateCount()
            End If
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Searches the offered format names without regard to case. For example,
    ''' "UniformResourceLocator" matches "uniformresourcelocator".
    ''' </summary>
    Private Function getDataPresent(ByVal ftype As String, ByVal formats As String()) As Boolean
        Dim aformat As String
        ftype = ftype.ToLower
        For Each aformat In formats
            If ftype = aformat.ToLower Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Chooses the drag effect. File lists and string data get All and URL data gets Link. Text
    ''' gets Copy when Ctrl is held or the source allows copying; otherwise it gets Link or Move
    ''' when that is exactly the effect allowed. Any other data leaves Effect unset.
    ''' </summary>
    Private Sub grdDigitalFiles_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) _
            Handles grdDigitalFiles.DragEnter
        Dim aeffect As DragDropEffects
        aeffect = e.AllowedEffect
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        ElseIf getDataPresent("UniformResourceLocator", e.Data.GetFormats()) Then
            e.Effect = DragDropEffects.Link
        ElseIf getDataPresent(DataFormats.Text, e.Data.GetFormats()) _
                Or getDataPresent(DataFormats.UnicodeText, e.Data.GetFormats()) Then
            ' ctrl key = copy
            If (e.KeyState And CtrlMask) = CtrlMask Then
                e.Effect = DragDropEffects.Copy
            ElseIf (aeffect And DragDropEffects.Copy) = DragDropEffects.Copy Then
                e.Effect = DragDropEffects.Copy
            ElseIf aeffect = DragDropEffects.Link Then
                e.Effect = DragDropEffects.Link
            ElseIf aeffect = DragDropEffects.Move Then
                e.Effect = DragDropEffects.Move
            End If
        ElseIf e.Data.GetDataPresent(DataFormats.StringFormat) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ''' <summary>
    ''' In database mode, writes pending grid edits to the database; in in-memory mode it writes
    ''' nothing. UpdateData first pushes the grid's edit into the DataTable so that GetChanges can
    ''' see it, and GetChanges returns Nothing when there are no changes. For each changed row, the
    ''' file row is updated with the path, a fresh type and a thumbnail, and the link row with the
    ''' description.
    ''' </summary>
    Private Sub grdDigitalFiles_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles grdDigitalFiles.CellUpdated
        Dim dTable As DataTable
        Dim drRow As DataRow
        Dim docphotoItem As CBLImage.DocPhotoLink
        Dim objImage As CBLImage
        Dim strType As String
        Dim imageItem As CBLImage.ImageStruct

        ' code to update description column
        ' used for filename entries if path is changed (keyFilePath)
        Me.grdDigitalFiles.UpdateData()

        If dsDataSet IsNot Nothing Then
            dTable = dsDataSet.Tables(0).GetChanges()
            If dTable Is Nothing Then Exit Sub
            If dTable.Rows.Count > 0 Then
                objImage = New CBLImage
                For Each drRow In dTable.Rows
                    imageItem.PhotoFileID = CInt(drRow("PhotoFileID"))
                    imageItem.PhotoFile = ""
                    imageItem.File = CStr(drRow("File"))
                    strType = DetermineType(imageItem.File)
                    ' A path that DetermineType rejects ends the whole handler, so any later
                    ' changed rows are not sent on this call.
                    If strType = String.Empty Then Exit Sub
                    imageItem.FileType = strType
                    imageItem.DocumentTypeID = 97
                    imageItem.UpdateDate = Now.Date()
                    imageItem.UpdatedBy = MCommon.gstrUserName
                    If imageItem.FileType = "Picture" And File.Exists(imageItem.File) Then
                        imageItem.Thumbnail = cDBImage.CreateThumbnailBytes(imageItem.File, 100)
                    End If
                    objImage.ImageManage(frmMain.enmActionTypes.atUpdate, imageItem)
                    docphotoItem.Caption = ""
                    docphotoItem.Description = CStr(IIf(IsDBNull(drRow("Description")), "", _
                        drRow("Description")))
                    docphotoItem.ID = CInt(drRow("ID"))
                    docphotoItem.PhotoFileID = CInt(drRow("PhotoFileID"))
                    docphotoItem.RefID = CInt(drRow("RefID"))
                    docphotoItem.RefType = CInt(drRow("RefType"))
                    objImage.DocPhotoLinkManage(frmMain.enmActionTypes.atUpdate, docphotoItem)
                Next drRow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cuts from the custom editor, but does nothing when column 0 is the current column.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.grdDigitalFiles.Col = 0 Then
            ' not allowed in column 0
            Exit Sub
        End If
        Me.txtCustom.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        ' Column 0 uses the grid's own edit box, which exists only while a cell is being edited.
        ' Other columns use txtCustom.
        If Me.grdDigitalFiles.Col = 0 Then
            ' use gridex textbox for column 0
            If Me.grdDigitalFiles.EditTextBox IsNot Nothing Then
                Me.grdDigitalFiles.EditTextBox.Copy()
            End If
            Exit Sub
        End If
        Me.txtCustom.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        If Me.grdDigitalFiles.Col = 0 Then
            ' user gridex textbox for column 0
            If Me.grdDigitalFiles.EditTextBox IsNot Nothing Then
                Me.grdDigitalFiles.EditTextBox.Paste()
            End If
            Exit Sub
        End If
        Me.txtCustom.Paste()
    End Sub

    ''' <summary>
    ''' Treats the clipboard text as a new path or web address, checks it with DetermineType, then
    ''' refreshes the same way the other add paths do.
    ''' </summary>
    Private Sub PasteAsNewEntryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteAsNewEntryToolStripMenuItem.Click
        Dim theData As String
        Dim strType As String

        Try

            theData = CStr(Clipboard.GetData(DataFormats.Text))
            strType = DetermineType(theData)
            If strType = String.Empty Then Exit Sub
            AddFile(theData, strType, "")

            If dsDataSet IsNot Nothing Then
                dsDataSet.Tables("tblPhotos").Clear()
                daPhotos.Fill(dsDataSet.Tables("tblPhotos"))
            End If
            Me.grdDigitalFiles.Refetch()
            Me.grdDigitalFiles.Refresh()
            UpdateCount()
        Catch ex As Exception
            MsgBox("Project Name: CLOOZ." & vbCrLf & "Source: " & ex.TargetSite.ReflectedType.Name & "." & ex.TargetSite.Name & vbCrLf _
            & "Description: " & ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    ''' <summary>
    ''' Paste into a cell is offered only when the clipboard holds text and the grid is not in edit
    ''' mode. The row items need a current row. Primary selection is enabled only for Picture rows,
    ''' and it keeps its previous state when no row is current.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim strType As String
        Dim intRow As Integer

        ' enable menu items based on selection
        If Clipboard.ContainsText Then
            Me.PasteAsNewEntryToolStripMenuItem.Enabled = True
            If Me.grdDigitalFiles.EditMode = EditMode.EditOff Then
                PasteToolStripMenuItem.Enabled = True
            Else
                PasteToolStripMenuItem.Enabled = False
            End If
        Else
            Me.PasteAsNewEntryToolStripMenuItem.Enabled = False
            PasteToolStripMenuItem.Enabled = False
        End If

        intRow = Me.grdDigitalFiles.Row()
        If intRow >= 0 Then
            If Me.grdDigitalFiles.EditMode = EditMode.EditOff Then
                CopyToolStripMenuItem.Enabled = True
            Else
                CopyToolStripMenuItem.Enabled = False
            End If
            ViewItemToolStripMenuItem.Enabled = True
            DeleteToolStripMenuItem.Enabled = True
            If Not dsDataSet Is Nothing Then
                strType = grdDigitalFiles.GetRow(intRow).DataRow("FileType").ToString()
            ElseIf photolinks IsNot Nothing Then
                ' The grid row index is used as the collection index, and it is bounds-checked
                ' first.
                If intRow < photolinks.Count Then
                    strType = photolinks.Item(intRow).FileType
                Else
                    strType = ""
                End If
            Else
                strType = ""
            End If

            If strType = "Picture" Then
                Me.SelectPictureAsPrimaryToolStripMenuItem.Enabled = True
            Else
                Me.SelectPictureAsPrimaryToolStripMenuItem.Enabled = False
            End If
        Else
            CopyToolStripMenuItem.Enabled = False
            ViewItemToolStripMenuItem.Enabled = False
            DeleteToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Undoes an edit in the current row by writing the stored Description and File values back
    ''' into the keyDescription and keyFilePath cells, then cancelling the grid edit. keyFilePath
    ''' receives the full stored path here, not the short form that LoadingRow shows.
    ''' </summary>
    Private Sub ResetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetToolStripMenuItem.Click
        Dim strDesc As String
        Dim strPath As String
        Dim intRow As Integer

        intRow = Me.grdDigitalFiles.Row()
        If intRow >= 0 Then
            strDesc = grdDigitalFiles.GetRow(intRow).DataRow("Description").ToString()
            strPath = grdDigitalFiles.GetRow(intRow).DataRow("File").ToString()
            grdDigitalFiles.GetRow(intRow).Cells("keyDescription").Value = strDesc
            grdDigitalFiles.GetRow(intRow).Cells("keyFilePath").Value = strPath
            grdDigitalFiles.CancelCurrentEdit()
        End If
    End Sub

    ''' <summary>
    ''' Supplies txtCustom as the editor for custom-edit cells. An edit started by typing a letter
    ''' or digit begins with that character, with the caret after it. Otherwise the current value is
    ''' loaded and fully selected.
    ''' </summary>
    Private Sub grdDigitalFiles_InitCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs) Handles grdDigitalFiles.InitCustomEdit
        txtCustom.BackColor = e.FormatStyle.BackColor
        If Char.IsLetterOrDigit(e.EditChar) Then
            txtCustom.Text = e.EditChar.ToString.Trim()
            txtCustom.SelectionStart = txtCustom.Text.Length
        Else
            If e.Value Is Nothing Then
                txtCustom.Text = ""
            Else
                txtCustom.Text = e.Value.ToString.Trim()
            End If
            txtCustom.SelectionLength = txtCustom.Text.Length
        End If

        txtCustom.ContextMenuStrip = Me.ContextMenuStrip1
        ' Setting Text above raises TextChanged, which enables Reset, so this line must come after
        ' it for Reset to start disabled. Typing later enables it again.
        ResetToolStripMenuItem.Enabled = False
        e.EditControl = txtCustom
    End Sub

    ''' <summary>
    ''' Commits the editor's text unless the edit was cancelled or the text is unchanged. For the
    ''' file path column in database mode, the typed text goes through GetFullFilePath and
    ''' DetermineType, and an invalid path exits before e.Value is set, so the cell keeps its old
    ''' value. In in-memory mode the item's File is set directly, but only for items with a
    ''' non-empty FileType.
    ''' </summary>
    Private Sub grdDigitalFiles_EndCustomEdit(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs) Handles grdDigitalFiles.EndCustomEdit
        Dim strType As String
        Dim rowView As DataRowView
        Dim docphotoItem As CBLImage.DocPhotoLink
        Dim objImage As CBLImage
        Dim imageItem As CBLImage.ImageStruct

        If Not e.CancelUpdate And e.Value <> txtCustom.Text Then
            objImage = New CBLImage
            If e.Column.Key = "keyFilePath" Then
                ' set filetype and photoid based on new value (unchanged for websites)
                ' also set description value to same if null or blank
                If dsDataSet IsNot Nothing Then
                    rowView = CType(e.Row.DataRow(), DataRowView)
                    imageItem.PhotoFileID = CInt(rowView.Item("PhotoFileID"))
                    imageItem.PhotoFile = ""
                    imageItem.File = GetFullFilePath(txtCustom.Text.Trim)
                    strType = DetermineType(imageItem.File)
                    If strType = String.Empty Then Exit Sub
                    rowView.Item("File") = imageItem.File
                    imageItem.FileType = strType
                    imageItem.DocumentTypeID = 97
                    imageItem.UpdateDate = Now.Date()
                    imageItem.UpdatedBy = MCommon.gstrUserName
                    docphotoItem.Caption = ""
                    docphotoItem.Description = CStr(rowView.Item("Description"))
                    docphotoItem.ID = CInt(rowView.Item("ID"))
                    docphotoItem.PhotoFileID = CInt(rowView.Item("PhotoFileID"))
                    docphotoItem.RefID = CInt(rowView.Item("RefID"))
                    docphotoItem.RefType = CInt(rowView.Item("RefType"))
                Else
                    strType = CType(e.Row.DataRow(), PhotoLink).FileType
                    If strType = String.Empty Then Exit Sub
                    CType(e.Row.DataRow(), PhotoLink).File = GetFullFilePath(txtCustom.Text.Trim)
                End If
            End If

            ' Setting e.Value and DataChanged hands the text to the grid. In database mode the
            ' changed row is then picked up by GetChanges in CellUpdated.
            If e.Value <> txtCustom.Text Then
                e.Value = txtCustom.Text
                e.DataChanged = True
            End If

            ResetToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Any typing in the editor enables Reset, so the user can restore the stored values.
    ''' </summary>
    Private Sub txtCustom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCustom.TextChanged
        ResetToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Record rows show the result of GetShortFilePath in keyFilePath, while the underlying File
    ''' keeps the full path. EndCustomEdit converts typed text back with GetFullFilePath.
    ''' </summary>
    Private Sub grdDigitalFiles_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdDigitalFiles.LoadingRow
        ' display short path in cell
        Dim strFile As String
        If e.Row.RowType = RowType.Record Then
            Dim objImage As New CBLImage

            If dsDataSet IsNot Nothing Then
                strFile = CStr(e.Row.DataRow("File"))
            Else
                strFile = CType(CType(e.Row.DataRow(), PhotoLink).File, String)
            End If
            e.Row.Cells("keyFilePath").Value = GetShortFilePath(strFile)
        End If
    End Sub
End Class
