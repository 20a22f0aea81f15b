Imports System.Data.OleDb
Imports System.IO
Imports System.Text

''' <summary>
''' The program's common module: the database connections, the global state shared by the forms
''' and the business classes, and the helpers they all call (parameter names, logging, combo, form
''' and grid set-up, tblSystem settings, Legacy paths and file paths).
''' </summary>
Public Module MCommon

#Region "Connections"
    ''' <summary>
    ''' The open Clooz database. CreateConnections opens it; every business class sends its saved
    ''' queries and SQL through it.
    ''' </summary>
    Public gclsDAClooz As New COLEDBDataAccess
    ''' <summary>
    ''' The tooltip database Clooz3.dbm beside the executable.
    ''' </summary>
    Public gclsTTClooz As New COLEDBDataAccess
    ''' <summary>
    ''' The Legacy database linked to an older Clooz database, opened only while it is needed.
    ''' </summary>
    Public gclsDALegacy As New COLEDBDataAccess
    ''' <summary>
    ''' The Clooz 1.23 database during its conversion.
    ''' </summary>
    Public gclsDACloozOld As New COLEDBDataAccess
#End Region

#Region "Globals"
    Public Const gstrPROJECT_NAME As String = "CLOOZ."

    Public gstrUserName As String = ""
    Public genmViewType As CBLCommon.enmViewTypes = CBLCommon.enmViewTypes.vtPeople
    ''' <summary>
    ''' The ID of the record the last add created, so the main view can select it.
    ''' </summary>
    Public gintLastAddedRecordId As Integer
    ''' <summary>
    ''' The DataView behind the virtual tree of the main view. Nothing makes the tree rebuild it.
    ''' </summary>
    Public gbTreeDataView As DataView

    ''' <summary>
    ''' The primary external (sync) file. -1 and "None" when no file is chosen.
    ''' </summary>
    Public gbPrimeSyncFileID As Integer = -1
    Public gbPrimeSyncFileName As String = "None"
    Public gbPrimeSyncFileType As eFileInterfaceType = eFileInterfaceType.None
    Public gbSyncFileRefType As eFileInterfaceType = eFileInterfaceType.None
    ''' <summary>
    ''' Bit mask of eIDType values: the ID columns shown in the people views.
    ''' </summary>
    Public gbAlternateIDType As eIDType = eIDType.None
    ''' <summary>
    ''' Bit mask of eIDType values the primary sync file holds. Bit 1, the local alternate ID, is
    ''' always available.
    ''' </summary>
    Public gbAvailableIDTypes As Integer = eIDType.AlternateID
    ''' <summary>
    ''' 1 when the sources view shows the external source IDs, 0 otherwise.
    ''' </summary>
    Public gbExtSourceID As Integer = 0

    ''' <summary>
    ''' The root folder of the attached files of the open database. GetShortFilePath and
    ''' GetFullFilePath make paths under it relative and back.
    ''' </summary>
    Public gbFileRootDirectory As String = ""
    ''' <summary>
    ''' Cleared by ResetGridLayout, so the reset layouts are not saved over on exit.
    ''' </summary>
    Public gbSaveLayoutonExit As Boolean = True
    Public gblnIsLegacyInUse As Boolean = False
    Public gblnIsLegacyPresent As Boolean = False

    ''' <summary>
    ''' The reference file of a sync transfer, set by frmMain before the transfer and cleared after.
    ''' </summary>
    Public gRefFileID As Integer = -1
    Public gRefFilePath As String = ""
    Public gRefFileType As eFileInterfaceType = eFileInterfaceType.None
    Public gRefIDType As eIDType = eIDType.RIN
    Public gTargetIDType As eIDType = eIDType.RIN

    ''' <summary>
    ''' The link grid's view state saved by gridToolStripView.ViewSave and restored by ViewRestore
    ''' for the same mode. ClearLinkSettings forgets it.
    ''' </summary>
    Public gbLastLinkMode As String = ""
    Public gbLinkSortkeys As Object = Nothing
    Public gbLinkFilterCondition As Janus.Windows.GridEX.GridEXFilterCondition = Nothing
    Public gbLinkClearBtnState As Boolean = False
    Public gbLinkColsbutton As String = ""
    Public gbLinkConditionbutton As String = ""
    Public gbLinkCriteriatext As String = ""
#End Region

#Region "Enums and types"
    Public Enum eTypeLogMessage As Integer
        Information = 1
        [Error] = 2
        Warning = 3
    End Enum

    Public Enum eTypeOperation
        Upgrade = 1
        Initialize = 2
    End Enum

    ''' <summary>
    ''' Bits of the ID columns of a person: 1 the local alternate ID (None shows only that one), 2
    ''' the external record ID (SyncID), 4 the user reference (SyncID2), 8 the AFN (SyncID3) and 16
    ''' the FamilySearch ID (SyncID4).
    ''' </summary>
    <Flags()> Public Enum eIDType
        None = 1
        AlternateID = 1
        RIN = 2
        UserRef = 4
        AFN = 8
        FSID = 16
    End Enum

    ''' <summary>
    ''' The event a document records. The values index CloozEventNames and the importers' event
    ''' name tables (cGEDCOMDataAccess.LegacyEventNames), so they must stay in this order.
    ''' </summary>
    Public Enum CloozEventType
        Undeclared = 0
        GenericEventType = 1
        Birth = 2
        Marriage = 3
        Death = 4
        Funeral = 5
        Burial = 6
        Occupation = 7
        Religion = 8
        Residence = 9
        Immigration = 10
        Naturalization = 11
        Citizenship = 12
        Census = 13
        Deed = 14
        PhysicalDescription = 15
        SocSecNo = 16
        School = 17
        Land = 18
        Bapt = 19
        Chr = 20
    End Enum

    ''' <summary>
    ''' Display names indexed by CloozEventType. Undeclared and generic events have none; the
    ''' caller then uses the document's own event name.
    ''' </summary>
    Public CloozEventNames() As String = New String() {"", "", "Birth", "Marriage", "Death", "Funeral", "Burial", _
        "Occupation", "Religion", "Residence", "Immigration", "Naturalization", "Citizenship", "Census", "Deed", _
        "Physical Description", "Soc. Sec. Number", "School", "Land", "Baptism", "Christening"}

    ''' <summary>
    ''' The place of a record as dictionary IDs, each with the label of its level ("Town",
    ''' "County"...). BuildDocLocation turns it into text.
    ''' </summary>
    Public Structure CommonLocs
        Dim CityID As Integer
        Dim CityDesc As String
        Dim VillageID As Integer
        Dim VillageDesc As String
        Dim TownshipID As Integer
        Dim TownshipDesc As String
        Dim ParishID As Integer
        Dim ParishDesc As String
        Dim DistrictID As Integer
        Dim DistrictDesc As String
        Dim CountyID As Integer
        Dim CountyDesc As String
        Dim StateID As Integer
        Dim StateDesc As String
        Dim CountryID As Integer
        Dim CountryDesc As String
    End Structure
#End Region

#Region "Text and value rules"
    ''' <summary>
    ''' The parameter name of a column in the saved queries, which declare them as [@Column]: "ID"
    ''' gives "@ID". A name that already starts with "@" is returned as it is.
    ''' </summary>
    Public Function FieldNameToParamName(ByVal FieldName As String) As String
        If FieldName Is Nothing Then FieldName = ""
        If FieldName.StartsWith("@") Then Return FieldName
        Return "@" & FieldName
    End Function

    ''' <summary>
    ''' A database value as text: Nothing and DBNull give "".
    ''' </summary>
    Public Function SetToString(ByVal Value As Object) As String
        If Value Is Nothing OrElse IsDBNull(Value) Then Return ""
        Return CStr(Value)
    End Function

    ''' <summary>
    ''' Left-pads with spaces to maxwidth, so number-like strings sort in numeric order as text. For
    ''' example, "7" becomes "    7" and sorts before "   12". A string already longer than maxwidth
    ''' comes back unchanged. Nothing or an empty string gives "".
    ''' </summary>
    Public Function PaddedStr(ByVal aStr As String, Optional ByVal maxwidth As Integer = 5) As String
        'Used to sort a string increasing order; may need to bump up size of maxWidth
        If String.IsNullOrEmpty(aStr) Then
            Return ""
        Else
            Return aStr.PadLeft(maxwidth)
        End If
    End Function

    ''' <summary>
    ''' Fits Text into a field of Width characters: at most Count characters of it are kept, and the
    ''' padding (zeros with ZeroFill, spaces otherwise) goes in at Position, so Position 0 aligns the
    ''' text right. "12" with (0, 6, 6, False) gives "    12".
    ''' </summary>
    Public Function InsertString(ByVal Text As String, ByVal Position As Integer, ByVal Count As Integer, _
                                 ByVal Width As Integer, ByVal ZeroFill As Boolean) As String
        If Text Is Nothing Then Text = ""
        If Text.Length > Count Then Text = Text.Substring(0, Count)
        If Text.Length >= Width Then Return Text
        If Position < 0 Then Position = 0
        If Position > Text.Length Then Position = Text.Length
        Return Text.Insert(Position, New String(If(ZeroFill, "0"c, " "c), Width - Text.Length))
    End Function

    ''' <summary>
    ''' The date stored for a record that has no date of change: 1 January 1900.
    ''' </summary>
    Public Function GetDefDate() As Date
        Return New Date(1900, 1, 1)
    End Function

    ''' <summary>
    ''' The sort key of a date as the user typed it, "YYYYMMDD" with zeros for the missing parts:
    ''' "12 Mar 1880" and "Mar 12, 1880" give "18800312", "abt 1880" gives "18800000" and "3/12/1880"
    ''' (month first) gives "18800312". Text without a year of three or four digits gives "".
    ''' </summary>
    Public Function getSortDate(ByVal DateText As String) As String
        If String.IsNullOrEmpty(DateText) Then Return ""
        Dim astrMonths() As String = {"january", "february", "march", "april", "may", "june", "july", _
                                      "august", "september", "october", "november", "december"}
        Dim lstNumbers As New List(Of Integer)
        Dim intYear As Integer = 0, intMonth As Integer = 0, intDay As Integer = 0
        Dim sbToken As New StringBuilder
        Dim lstTokens As New List(Of String)

        ' Split into runs of letters and runs of digits.
        For Each c As Char In DateText.ToLower & " "
            If sbToken.Length > 0 AndAlso Not (Char.IsLetter(c) And Char.IsLetter(sbToken(0)) _
                                                Or Char.IsDigit(c) And Char.IsDigit(sbToken(0))) Then
                lstTokens.Add(sbToken.ToString)
                sbToken.Length = 0
            End If
            If Char.IsLetterOrDigit(c) Then sbToken.Append(c)
        Next

        For Each strToken As String In lstTokens
            If Char.IsDigit(strToken(0)) Then
                If strToken.Length >= 3 And strToken.Length <= 4 Then
                    intYear = CInt(strToken)
                    Exit For
                ElseIf strToken.Length <= 2 Then
                    lstNumbers.Add(CInt(strToken))
                End If
            ElseIf intMonth = 0 AndAlso strToken.Length >= 3 Then
                For m As Integer = 0 To 11
                    If astrMonths(m).StartsWith(strToken) Then
                        intMonth = m + 1
                        Exit For
                    End If
                Next
            End If
        Next
        If intYear = 0 Then Return ""

        ' Numbers before the year are the day, or month then day when no month name was given.
        If intMonth > 0 Then
            If lstNumbers.Count > 0 Then intDay = lstNumbers(0)
        ElseIf lstNumbers.Count >= 2 Then
            intMonth = lstNumbers(0)
            intDay = lstNumbers(1)
            If intMonth > 12 And intDay <= 12 Then
                intMonth = lstNumbers(1)
                intDay = lstNumbers(0)
            End If
        End If
        If intMonth > 12 Then intMonth = 0
        If intDay > 31 Then intDay = 0

        Return intYear.ToString("0000") & intMonth.ToString("00") & intDay.ToString("00")
    End Function

    ''' <summary>
    ''' Doubles each double quote, so a"b becomes a""b, for text put between double quotes in SQL.
    ''' Nothing is returned unchanged.
    ''' </summary>
    Public Function QuoteDoubler(ByVal astr As String) As String
        If Not astr Is Nothing AndAlso astr.IndexOf(Chr(34)) > -1 Then astr = astr.Replace("""", """""")
        Return astr
    End Function

    ''' <summary>
    ''' Doubles each apostrophe, so O'Neil becomes O''Neil, for text put between single quotes in a
    ''' DataTable.Select filter. Nothing is returned unchanged.
    ''' </summary>
    Public Function ApposDoubler(ByVal astr As String) As String
        If Not astr Is Nothing AndAlso astr.IndexOf("'"c) > -1 Then astr = astr.Replace("'", "''")
        Return astr
    End Function

    ''' <summary>
    ''' Escapes a layout (XML text) for storage in the settings file; DecodeXMLString restores it.
    ''' </summary>
    Public Function EncodeXMLString(ByVal XMLString As String) As String
        If String.IsNullOrEmpty(XMLString) Then Return ""
        Return XMLString.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;") _
                        .Replace("""", "&quot;").Replace("'", "&apos;")
    End Function

    Public Function DecodeXMLString(ByVal XMLString As String) As String
        If String.IsNullOrEmpty(XMLString) Then Return ""
        Return XMLString.Replace("&apos;", "'").Replace("&quot;", """").Replace("&gt;", ">") _
                        .Replace("&lt;", "<").Replace("&amp;", "&")
    End Function
#End Region

#Region "Log"
    ''' <summary>
    ''' Appends to LogFileName in the user data folder (ErrorReport.txt, Transfer.txt,
    ''' DB_Upgrade.txt, Conversion.txt...), creating it if needed. Information is written flush left
    ''' and warnings indented by a tab; an error writes its message and, indented on the next line,
    ''' the error text.
    ''' </summary>
    Public Sub OutputToLog(ByVal Message As String, Optional ByVal ErrorText As String = "", _
                           Optional ByVal TypeMessage As eTypeLogMessage = eTypeLogMessage.Information, _
                           Optional ByVal LogFileName As String = "Transfer.txt")
        Dim sb As New StringBuilder
        If TypeMessage = eTypeLogMessage.Warning Then
            sb.Append(vbTab)
        End If
        sb.Append(Message).Append(vbCrLf)
        If Not String.IsNullOrEmpty(ErrorText) Then
            sb.Append(vbTab).Append(ErrorText).Append(vbCrLf)
        End If
        SyncLock mobjLogLock
            File.AppendAllText(MSettings.User_App_Data_Path & "\" & LogFileName, sb.ToString)
        End SyncLock
    End Sub

    Private ReadOnly mobjLogLock As New Object
#End Region

#Region "Combos and forms"
    ''' <summary>
    ''' Binds a combo to the first table of DataSet. The FieldID column is made the primary key so
    ''' that Rows.Find can be used on the table. It then becomes the combo's value member. Empty
    ''' names take the first column as the ID and the second as the text.
    ''' </summary>
    Public Sub ComboInit(ByRef Combo As Janus.Windows.EditControls.UIComboBox, _
                         ByRef DataSet As DataSet, _
                         ByVal FieldID As String, _
                         ByVal FieldToShow As String)

        Dim FieldsID(0) As DataColumn
        If String.IsNullOrEmpty(FieldID) Then FieldID = DataSet.Tables(0).Columns(0).ColumnName
        If String.IsNullOrEmpty(FieldToShow) Then FieldToShow = DataSet.Tables(0).Columns(1).ColumnName
        FieldsID(0) = DataSet.Tables(0).Columns(FieldID)
        DataSet.Tables(0).PrimaryKey = FieldsID

        With Combo
            .DataSource = DataSet
            .DataMember = DataSet.Tables(0).TableName
            .DisplayMember = FieldToShow
            .ValueMember = FieldID
            ' A list just bound has nothing chosen (a bound ComboBox takes its first row); the
            ' forms choose the record's value themselves, and a new record keeps none.
            .SelectedValue = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Lists the months, with the month number as the value.
    ''' </summary>
    Public Sub MonthComboFill(ByRef Combo As Janus.Windows.EditControls.UIComboBox)
        Dim ds As New DataSet
        Dim dt As DataTable = ds.Tables.Add("tblMonth")
        dt.Columns.Add("MonthID", GetType(Integer))
        dt.Columns.Add("Month", GetType(String))
        For intMonth As Integer = 1 To 12
            dt.Rows.Add(intMonth, Globalization.CultureInfo.InvariantCulture.DateTimeFormat.GetMonthName(intMonth))
        Next
        ComboInit(Combo, ds, "MonthID", "Month")
    End Sub

    ''' <summary>
    ''' Lists the source document types from tblDocumentType and selects DocType.
    ''' </summary>
    Public Sub DocumentTypeComboFill(ByRef Combo As Janus.Windows.EditControls.UIComboBox, ByVal DocType As CBLDoc.DocTypeEnum)
        Dim cmd As New OleDbCommand("SELECT DocumentTypeID, DocumentType FROM tblDocumentType " & _
                                    "WHERE DocumentTypeID BETWEEN ? AND ? ORDER BY DocumentType", gclsDAClooz.Connection)
        cmd.Parameters.AddWithValue("@DocTypeStart", CInt(CBLDoc.DocTypeEnum.dtSourcesBook))
        cmd.Parameters.AddWithValue("@DocTypeEnd", CInt(CBLDoc.DocTypeEnum.dtSourcesWebsite))
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(ds, "tblDocumentType")
        ComboInit(Combo, ds, "DocumentTypeID", "DocumentType")
        Combo.SelectedValue = CInt(DocType)
    End Sub

    ''' <summary>
    ''' Empties every entry control of the form, in group boxes and tab pages too: text and numeric
    ''' boxes, combos and check boxes. Labels and option buttons are left as they are.
    ''' </summary>
    Public Sub FormDataClear(ByVal Form As Control)
        For Each ctl As Control In Form.Controls
            If TypeOf ctl Is Janus.Windows.EditControls.UIComboBox Then
                CType(ctl, Janus.Windows.EditControls.UIComboBox).SelectedIndex = -1
                ctl.Text = ""
            ElseIf TypeOf ctl Is Janus.Windows.GridEX.EditControls.MultiColumnCombo Then
                CType(ctl, Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value = Nothing
                ctl.Text = ""
            ElseIf TypeOf ctl Is Janus.Windows.GridEX.EditControls.EditBox _
                OrElse TypeOf ctl Is Janus.Windows.GridEX.EditControls.NumericEditBox _
                OrElse TypeOf ctl Is TextBoxBase Then
                ctl.Text = ""
            ElseIf TypeOf ctl Is ComboBox Then
                CType(ctl, ComboBox).SelectedIndex = -1
                ctl.Text = ""
            ElseIf TypeOf ctl Is Janus.Windows.EditControls.UICheckBox Then
                CType(ctl, Janus.Windows.EditControls.UICheckBox).Checked = False
            ElseIf TypeOf ctl Is CheckBox Then
                CType(ctl, CheckBox).Checked = False
            ElseIf ctl.HasChildren Then
                FormDataClear(ctl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' True when any entry control that FormDataClear empties holds data.
    ''' </summary>
    Public Function IsFormDataFilled(ByVal Form As Control) As Boolean
        For Each ctl As Control In Form.Controls
            If TypeOf ctl Is Janus.Windows.EditControls.UIComboBox _
                OrElse TypeOf ctl Is Janus.Windows.GridEX.EditControls.MultiColumnCombo _
                OrElse TypeOf ctl Is Janus.Windows.GridEX.EditControls.EditBox _
                OrElse TypeOf ctl Is Janus.Windows.GridEX.EditControls.NumericEditBox _
                OrElse TypeOf ctl Is TextBoxBase OrElse TypeOf ctl Is ComboBox Then
                If ctl.Text IsNot Nothing AndAlso ctl.Text.Trim.Length > 0 Then Return True
            ElseIf TypeOf ctl Is Janus.Windows.EditControls.UICheckBox Then
                If CType(ctl, Janus.Windows.EditControls.UICheckBox).Checked Then Return True
            ElseIf TypeOf ctl Is CheckBox Then
                If CType(ctl, CheckBox).Checked Then Return True
            ElseIf ctl.HasChildren Then
                If IsFormDataFilled(ctl) Then Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Asked when a new detail entry is opened after another one: True fills it from the entry
    ''' opened before.
    ''' </summary>
    Public Function FillDetails() As Boolean
        Return MessageBox.Show("Fill in the new entry with the details of the entry you opened before?", _
                               "Fill Details", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function

    ''' <summary>
    ''' The KeyUp handler MComboFly hooks on each data-entry form: when no control has the focus,
    ''' Escape closes the form (through its Closing handler, which asks about unsaved changes),
    ''' unless the form has a cancel button doing so already.
    ''' </summary>
    Public Sub Form_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim frm As Form = TryCast(sender, Form)
        If frm Is Nothing OrElse e.KeyCode <> Keys.Escape Then Exit Sub
        If frm.ActiveControl Is Nothing AndAlso frm.CancelButton Is Nothing Then
            e.Handled = True
            frm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Writes the names, types and tab order of the controls to the debug output, with those of the
    ''' contained controls when Recursive.
    ''' </summary>
    Public Sub PrintControlsList(ByVal Container As Control, ByVal Recursive As Boolean, Optional ByVal Indent As String = "")
        For Each ctl As Control In Container.Controls
            Debug.WriteLine(String.Format("{0}{1} ({2}) TabIndex={3}", Indent, ctl.Name, ctl.GetType.Name, ctl.TabIndex))
            If Recursive AndAlso ctl.HasChildren Then PrintControlsList(ctl, True, Indent & "    ")
        Next
    End Sub

    ''' <summary>
    ''' Forgets the link grid's saved view state, so the next form opens its grid unfiltered.
    ''' </summary>
    Public Sub ClearLinkSettings()
        gbLastLinkMode = ""
        gbLinkSortkeys = Nothing
        gbLinkFilterCondition = Nothing
        gbLinkClearBtnState = False
        gbLinkColsbutton = ""
        gbLinkConditionbutton = ""
        gbLinkCriteriatext = ""
    End Sub
#End Region

#Region "Grids"
    Private Function GridColumn(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Key As String) As Janus.Windows.GridEX.GridEXColumn
        If Grid.RootTable Is Nothing OrElse String.IsNullOrEmpty(Key) Then Return Nothing
        If Not Grid.RootTable.Columns.Contains(Key) Then Return Nothing
        Return Grid.RootTable.Columns(Key)
    End Function

    ''' <summary>
    ''' FieldsToShow (comma separated) shows those columns in that order and hides the others;
    ''' otherwise FieldsToHide hides those and shows the others. Editing is turned off.
    ''' </summary>
    Public Sub GridColumnsVisibilitySet(ByVal Grid As Janus.Windows.GridEX.GridEX, _
                                        Optional ByVal FieldsToShow As String = Nothing, _
                                        Optional ByVal FieldsToHide As String = Nothing)
        If Grid.RootTable Is Nothing Then Exit Sub
        If Not String.IsNullOrEmpty(FieldsToShow) Then
            Dim astrShow() As String = FieldsToShow.Split(","c)
            For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.RootTable.Columns
                col.Visible = Array.IndexOf(astrShow, col.Key) >= 0
            Next
            Dim intPosition As Integer = 0
            For Each strKey As String In astrShow
                Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, strKey)
                If col IsNot Nothing Then
                    col.Position = intPosition
                    intPosition += 1
                End If
            Next
        ElseIf Not String.IsNullOrEmpty(FieldsToHide) Then
            Dim astrHide() As String = FieldsToHide.Split(","c)
            For Each col As Janus.Windows.GridEX.GridEXColumn In Grid.RootTable.Columns
                col.Visible = Array.IndexOf(astrHide, col.Key) < 0
            Next
        End If
        Grid.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Gives the nth column of Fields the nth caption of Captions (both comma separated).
    ''' </summary>
    Public Sub GridColumnsHeaderSubstitute(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Fields As String, ByVal Captions As String)
        If String.IsNullOrEmpty(Fields) OrElse Captions Is Nothing Then Exit Sub
        Dim astrFields() As String = Fields.Split(","c)
        Dim astrCaptions() As String = Captions.Split(","c)
        For i As Integer = 0 To Math.Min(astrFields.Length, astrCaptions.Length) - 1
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, astrFields(i))
            If col IsNot Nothing Then col.Caption = astrCaptions(i)
        Next
    End Sub

    ''' <summary>
    ''' Aligns the nth column of Fields by the nth word of Alignments: Left, Center or Right.
    ''' </summary>
    Public Sub GridColumnsAlignment(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Fields As String, ByVal Alignments As String)
        If String.IsNullOrEmpty(Fields) OrElse Alignments Is Nothing Then Exit Sub
        Dim astrFields() As String = Fields.Split(","c)
        Dim astrAlign() As String = Alignments.Split(","c)
        For i As Integer = 0 To Math.Min(astrFields.Length, astrAlign.Length) - 1
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, astrFields(i))
            If col IsNot Nothing Then
                Select Case astrAlign(i).Trim.ToLower
                    Case "center"
                        col.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                    Case "right"
                        col.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    Case Else
                        col.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sorts the grid by the given columns, in that order, ascending.
    ''' </summary>
    Public Sub SetGridSortOrderByColumn(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal ParamArray Columns() As String)
        SortGridByColumn(Grid, String.Join(",", Columns), Janus.Windows.GridEX.SortOrder.Ascending)
    End Sub

    ''' <summary>
    ''' Sorts the grid by the comma-separated columns, in that order. Missing columns are skipped.
    ''' </summary>
    Public Sub SortGridByColumn(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Columns As String, ByVal Order As Janus.Windows.GridEX.SortOrder)
        If Grid.RootTable Is Nothing OrElse String.IsNullOrEmpty(Columns) Then Exit Sub
        Grid.RootTable.SortKeys.Clear()
        For Each strKey As String In Columns.Split(","c)
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, strKey)
            If col IsNot Nothing Then Grid.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(col, Order))
        Next
    End Sub

    ''' <summary>
    ''' Gives the nth column of Columns the nth cell tooltip mode.
    ''' </summary>
    Public Sub SetCellToolTipByColumn(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Columns() As String, ByVal ToolTips() As Janus.Windows.GridEX.CellToolTip)
        For i As Integer = 0 To Math.Min(Columns.Length, ToolTips.Length) - 1
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, Columns(i))
            If col IsNot Nothing Then col.CellToolTip = ToolTips(i)
        Next
    End Sub

    ''' <summary>
    ''' Puts back sort keys saved from a grid (gbLinkSortkeys) on the columns of the same keys.
    ''' </summary>
    Public Sub SetGridSortOrder(ByVal SortKeys As Object, ByVal Grid As Janus.Windows.GridEX.GridEX)
        If SortKeys Is Nothing OrElse Grid.RootTable Is Nothing Then Exit Sub
        Dim lstKeys As New List(Of Janus.Windows.GridEX.GridEXSortKey)
        For i As Integer = 0 To SortKeys.Count - 1
            lstKeys.Add(SortKeys(i))
        Next
        Grid.RootTable.SortKeys.Clear()
        For Each key As Janus.Windows.GridEX.GridEXSortKey In lstKeys
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, key.Column.Key)
            If col IsNot Nothing Then Grid.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(col, key.SortOrder))
        Next
    End Sub

    ''' <summary>
    ''' Puts back a filter saved from a grid (gbLinkFilterCondition).
    ''' </summary>
    Public Sub SetGridFilterCondition(ByVal Condition As Janus.Windows.GridEX.GridEXFilterCondition, ByVal Grid As Janus.Windows.GridEX.GridEX)
        If Grid.RootTable Is Nothing Then Exit Sub
        Grid.RootTable.FilterCondition = Condition
    End Sub

    ''' <summary>
    ''' The captions the Find and Filter column lists leave out: check box and picture columns.
    ''' </summary>
    Public Function GetFindExcludes() As Hashtable
        Dim htExcludes As New Hashtable
        For Each strCaption As String In New String() {"Select", "   ", "Details", "Link", "Image", "Thumbnail"}
            htExcludes.Add(strCaption, strCaption)
        Next
        Return htExcludes
    End Function

    ''' <summary>
    ''' Clears every saved grid and tree layout, and keeps the current ones from being saved over
    ''' them on exit.
    ''' </summary>
    Public Sub ResetGridLayout()
        MSettings.ResetGridConfig()
        gbSaveLayoutonExit = False
    End Sub

    ''' <summary>
    ''' Sets the width of one column, if the grid has it, to Share of Base and adds it to Total.
    ''' </summary>
    Private Sub GridColumnShare(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal Base As Integer, ByVal Share As Single, _
                                ByRef Total As Integer, ByVal ParamArray Keys() As String)
        For Each strKey As String In Keys
            Dim col As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, strKey)
            If col IsNot Nothing Then
                col.Width = Base * Share
                Total = Total + col.Width
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Proportional widths for a people grid: frmLink's (Select, SyncID... columns) or a link grid
    ''' of a document (Alternate ID, Page, Line... columns). FixedColumns 1 has a Page column and 2
    ''' also the line column LineColumn. Above 775 pixels only half of the extra width feeds the
    ''' percentages. Example: a 975 wide grid gives 775 + (200 * 0.5) = 875, so Select becomes
    ''' 875 * 0.045 = 39 pixels. The alternate ID takes 40% of what is left (at least 30 pixels) and
    ''' the given name the rest (at least 60), so the columns together can come out wider than the
    ''' grid's client area.
    ''' </summary>
    Public Sub SetPeopleGridColumnWidth(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal IncludeDetails As Boolean, _
                                        Optional ByVal FixedColumns As Integer = 0, Optional ByVal LineColumn As String = "Line")
        Dim TotalActionBarWidth As Integer
        Dim ElementsTotalWidth As Integer = 0
        Dim WidthCorrection As Integer

        If Grid.RootTable Is Nothing Then Exit Sub
        TotalActionBarWidth = Grid.ClientSize.Width
        'if given name is narrow, then give a "bonus" factor to increase
        WidthCorrection = TotalActionBarWidth
        If WidthCorrection > 775 Then
            WidthCorrection = 775
            WidthCorrection = WidthCorrection + ((TotalActionBarWidth - WidthCorrection) * 0.5)
        End If

        GridColumnShare(Grid, WidthCorrection, 0.045F, ElementsTotalWidth, "Select")
        GridColumnShare(Grid, WidthCorrection, 0.06F, ElementsTotalWidth, "PersonID")
        If FixedColumns >= 1 Then GridColumnShare(Grid, WidthCorrection, 0.05F, ElementsTotalWidth, "Page")
        If FixedColumns >= 2 Then GridColumnShare(Grid, WidthCorrection, 0.045F, ElementsTotalWidth, LineColumn)
        GridColumnShare(Grid, WidthCorrection, 0.115F, ElementsTotalWidth, "Surname")
        GridColumnShare(Grid, WidthCorrection, 0.133F, ElementsTotalWidth, "AltSurnames")
        GridColumnShare(Grid, WidthCorrection, 0.124F, ElementsTotalWidth, "SortBirth", "Birth/Baptism Date")
        GridColumnShare(Grid, WidthCorrection, 0.124F, ElementsTotalWidth, "SortMarriage", "Marriage Date")
        GridColumnShare(Grid, WidthCorrection, 0.124F, ElementsTotalWidth, "SortDeath", "Death/Burial Date")
        If IncludeDetails Then GridColumnShare(Grid, WidthCorrection, 0.053F, ElementsTotalWidth, "Details")

        'add in width of other possibly displayed IDs
        If gbAlternateIDType And eIDType.RIN Then GridColumnShare(Grid, WidthCorrection, 0.06F, ElementsTotalWidth, "SyncID")
        If gbAlternateIDType And eIDType.UserRef Then GridColumnShare(Grid, WidthCorrection, 0.06F, ElementsTotalWidth, "SyncID2")
        If gbAlternateIDType And eIDType.AFN Then GridColumnShare(Grid, WidthCorrection, 0.06F, ElementsTotalWidth, "SyncID3")
        If gbAlternateIDType And eIDType.FSID Then GridColumnShare(Grid, WidthCorrection, 0.06F, ElementsTotalWidth, "SyncID4")

        ' frmLink's AlternatePersonID follows its flag; a link grid always shows its Alternate ID.
        Dim colAlt As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, "AlternatePersonID")
        Dim blnAltShown As Boolean = (gbAlternateIDType And eIDType.AlternateID) <> 0
        If colAlt Is Nothing Then
            colAlt = GridColumn(Grid, "Alternate ID")
            blnAltShown = True
        End If
        If colAlt IsNot Nothing Then
            If TotalActionBarWidth > ElementsTotalWidth And blnAltShown Then
                colAlt.Width = (TotalActionBarWidth - ElementsTotalWidth) * 0.4
                If colAlt.Width < 30 Then colAlt.Width = 30
            ElseIf blnAltShown Then
                colAlt.Width = 30
            Else
                colAlt.Width = 0
            End If
            ElementsTotalWidth = ElementsTotalWidth + colAlt.Width
        End If

        Dim colGiven As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, "Given")
        If colGiven Is Nothing Then colGiven = GridColumn(Grid, "Given Name")
        If colGiven IsNot Nothing Then
            If TotalActionBarWidth > ElementsTotalWidth Then
                colGiven.Width = TotalActionBarWidth - ElementsTotalWidth
                If colGiven.Width < 60 Then colGiven.Width = 60
            Else
                colGiven.Width = 60
            End If
        End If
    End Sub

    ''' <summary>
    ''' Proportional widths for a business grid, frmLink's (Select, ID) or a link grid of a document
    ''' (BusinessID, Page, Line). The fixed shares add up to 0.781 of the width, or 0.862 with
    ''' Details, plus Page and Line when FixedColumns has them; Alternate ID receives the rest.
    ''' </summary>
    Public Sub SetBusinessGridColumnWidth(ByVal Grid As Janus.Windows.GridEX.GridEX, ByVal IncludeDetails As Boolean, _
                                          Optional ByVal FixedColumns As Integer = 0, Optional ByVal LineColumn As String = "Line")
        Dim ElementsTotalWidth As Integer = 0
        Dim TotalActionBarWidth As Integer

        If Grid.RootTable Is Nothing Then Exit Sub
        TotalActionBarWidth = Grid.ClientSize.Width

        GridColumnShare(Grid, TotalActionBarWidth, 0.065F, ElementsTotalWidth, "Select")
        GridColumnShare(Grid, TotalActionBarWidth, 0.058F, ElementsTotalWidth, "ID", "BusinessID")
        If FixedColumns >= 1 Then GridColumnShare(Grid, TotalActionBarWidth, 0.05F, ElementsTotalWidth, "Page")
        If FixedColumns >= 2 Then GridColumnShare(Grid, TotalActionBarWidth, 0.045F, ElementsTotalWidth, LineColumn)
        GridColumnShare(Grid, TotalActionBarWidth, 0.24F, ElementsTotalWidth, "Business/Organization Name")
        GridColumnShare(Grid, TotalActionBarWidth, 0.172F, ElementsTotalWidth, "Owner Name")
        GridColumnShare(Grid, TotalActionBarWidth, 0.127F, ElementsTotalWidth, "Date Opened")
        GridColumnShare(Grid, TotalActionBarWidth, 0.119F, ElementsTotalWidth, "Date Closed")
        If IncludeDetails Then GridColumnShare(Grid, TotalActionBarWidth, 0.081F, ElementsTotalWidth, "Details")

        Dim colAlt As Janus.Windows.GridEX.GridEXColumn = GridColumn(Grid, "Alternate ID")
        If colAlt IsNot Nothing Then colAlt.Width = TotalActionBarWidth - ElementsTotalWidth
    End Sub
#End Region

#Region "Data sets"
    ''' <summary>
    ''' The largest value in the column, 0 for an empty table.
    ''' </summary>
    Public Function MaxIDGet(ByVal TableName As String, ByVal IDColumnName As String) As Integer
        Return CBLCommon.MaxIDGet(TableName, IDColumnName)
    End Function

    ''' <summary>
    ''' The largest ID in the first column of the first table of DataSet, 0 when it has none.
    ''' </summary>
    Public Function MaxIDGet(ByVal DataSet As DataSet) As Integer
        Dim intMaxID As Integer = 0
        For Each dr As DataRow In DataSet.Tables(0).Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Not IsDBNull(dr(0)) AndAlso CInt(dr(0)) > intMaxID Then
                intMaxID = CInt(dr(0))
            End If
        Next
        Return intMaxID
    End Function

    Private Function LookupTableGet(ByVal Connection As OleDbConnection, ByVal SQL As String) As Dictionary(Of Integer, String)
        Dim dictLookup As New Dictionary(Of Integer, String)
        Dim cmd As New OleDbCommand(SQL, Connection)
        Dim rdr As OleDbDataReader = cmd.ExecuteReader
        Try
            While rdr.Read
                If Not IsDBNull(rdr(0)) AndAlso Not IsDBNull(rdr(1)) Then dictLookup(CInt(rdr(0))) = CStr(rdr(1))
            End While
        Finally
            rdr.Close()
        End Try
        Return dictLookup
    End Function

    ''' <summary>
    ''' Fills the Event column of each table that has an EventID column with the event type name
    ''' from tblET, of the Legacy database when FromLegacy.
    ''' </summary>
    Public Sub FillDSWithEventNames(ByVal DataSet As DataSet, ByVal FromLegacy As Boolean)
        Dim dictEvents As Dictionary(Of Integer, String) = Nothing
        For Each dt As DataTable In DataSet.Tables
            If Not dt.Columns.Contains("EventID") Then Continue For
            If dictEvents Is Nothing Then
                dictEvents = LookupTableGet(If(FromLegacy, gclsDALegacy, gclsDAClooz).Connection, "SELECT IDET, EventType FROM tblET")
            End If
            If Not dt.Columns.Contains("Event") Then dt.Columns.Add("Event", GetType(String))
            dt.Columns("Event").ReadOnly = False
            For Each dr As DataRow In dt.Rows
                Dim strEvent As String = ""
                If Not IsDBNull(dr("EventID")) AndAlso dictEvents.TryGetValue(CInt(dr("EventID")), strEvent) Then
                    dr("Event") = strEvent
                End If
            Next
        Next
    End Sub

    Public Sub FillwithEvents(ByVal DataSet As DataSet)
        FillDSWithEventNames(DataSet, False)
    End Sub

    ''' <summary>
    ''' Fills the empty Location of each source that points at a location (IDLR) with its name from
    ''' tblLR.
    ''' </summary>
    Public Sub FillDSWithLocationNames(ByVal DataSet As DataSet)
        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 Then Exit Sub
        Dim dt As DataTable = DataSet.Tables(0)
        If Not dt.Columns.Contains("IDLR") Then Exit Sub
        Dim dictLocations As Dictionary(Of Integer, String) = LookupTableGet(gclsDAClooz.Connection, "SELECT IDLR, Location FROM tblLR")
        If Not dt.Columns.Contains("Location") Then dt.Columns.Add("Location", GetType(String))
        dt.Columns("Location").ReadOnly = False
        For Each dr As DataRow In dt.Rows
            Dim strLocation As String = ""
            If (IsDBNull(dr("Location")) OrElse CStr(dr("Location")) = "") AndAlso Not IsDBNull(dr("IDLR")) _
                AndAlso dictLocations.TryGetValue(CInt(dr("IDLR")), strLocation) Then
                dr("Location") = strLocation
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds the repositories (tblAR) to DataSet for the repository view.
    ''' </summary>
    Public Sub FillwithAddresses(ByVal DataSet As DataSet)
        Dim da As New OleDbDataAdapter("SELECT * FROM tblAR ORDER BY AddrName", gclsDAClooz.Connection)
        da.Fill(DataSet, "tblAR")
    End Sub

    ''' <summary>
    ''' Shows the image files of the first table relative to the attached-files root.
    ''' </summary>
    Public Sub ShowShortFilePaths(ByVal DataSet As DataSet)
        If DataSet Is Nothing OrElse DataSet.Tables.Count = 0 OrElse Not DataSet.Tables(0).Columns.Contains("File") Then Exit Sub
        DataSet.Tables(0).Columns("File").ReadOnly = False
        For Each dr As DataRow In DataSet.Tables(0).Rows
            If Not IsDBNull(dr("File")) Then dr("File") = GetShortFilePath(CStr(dr("File")))
        Next
    End Sub

    ''' <summary>
    ''' The place names of Locs, from the town up to the country, joined by ", ". LocList receives
    ''' the names and LocTypes the level label of each, in the same order.
    ''' </summary>
    Public Function BuildDocLocation(ByVal Locs As CommonLocs, ByRef LocList As ArrayList, ByRef LocTypes As ArrayList, _
                                     ByVal DocTypeID As Integer) As String
        Dim clsDict As New CBLDictionary
        Dim lstNames As New List(Of String)
        If LocList Is Nothing Then LocList = New ArrayList Else LocList.Clear()
        If LocTypes Is Nothing Then LocTypes = New ArrayList Else LocTypes.Clear()

        Dim aIDs() As Integer = {Locs.CityID, Locs.VillageID, Locs.TownshipID, Locs.ParishID, Locs.DistrictID, _
                                 Locs.CountyID, Locs.StateID, Locs.CountryID}
        Dim aDescs() As String = {Locs.CityDesc, Locs.VillageDesc, Locs.TownshipDesc, Locs.ParishDesc, Locs.DistrictDesc, _
                                  Locs.CountyDesc, Locs.StateDesc, Locs.CountryDesc}
        Dim aModes() As CBLDictionary.DictionaryModesEnum = {CBLDictionary.DictionaryModesEnum.dmCities, _
            CBLDictionary.DictionaryModesEnum.dmVillage, CBLDictionary.DictionaryModesEnum.dmTownship, _
            CBLDictionary.DictionaryModesEnum.dmParish, CBLDictionary.DictionaryModesEnum.dmDistrict, _
            CBLDictionary.DictionaryModesEnum.dmCounty, CBLDictionary.DictionaryModesEnum.dmState, _
            CBLDictionary.DictionaryModesEnum.dmCountry}
        For i As Integer = 0 To aIDs.Length - 1
            If aIDs(i) > 0 Then
                Dim strName As String = clsDict.GetDictString(aIDs(i), aModes(i))
                If Not String.IsNullOrEmpty(strName) Then
                    lstNames.Add(strName)
                    LocList.Add(strName)
                    LocTypes.Add(aDescs(i))
                End If
            End If
        Next
        Return String.Join(", ", lstNames.ToArray)
    End Function

    ''' <summary>
    ''' Rebuilds tblPeople.AltSurnames of one person: the other surnames of GetNameForms (married
    ''' names and the surnames under which the person is linked in the documents and censuses),
    ''' joined with " | ".
    ''' </summary>
    Public Sub UpdateAltSurnames(ByVal PersonID As Integer)
        Dim con As OleDbConnection = gclsDAClooz.Connection
        Dim cmd As New OleDbCommand("SELECT AltSurnames FROM tblPeople WHERE PersonID = ?", con)
        cmd.Parameters.AddWithValue("@PersonID", PersonID)
        Dim objStored As Object = cmd.ExecuteScalar
        If objStored Is Nothing Then Exit Sub

        Dim strAlts As String = String.Join(" | ", CType(GetNameForms(PersonID).ToArray(GetType(String)), String()))
        If strAlts <> SetToString(objStored) Then
            cmd = New OleDbCommand("UPDATE tblPeople SET AltSurnames = ? WHERE PersonID = ?", con)
            cmd.Parameters.AddWithValue("AltSurnames", strAlts)
            cmd.Parameters.AddWithValue("PersonID", PersonID)
            cmd.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' The other surnames of a person: the married names (joined with "|" in tblPeople), then
    ''' those of the document and census links, each once and without the person's own surname
    ''' (compared without case), in the order found.
    ''' </summary>
    Public Function GetNameForms(ByVal PersonID As Integer) As ArrayList
        Dim astrTables() As String = {"tblPeopleFileLink", "tblPeopleFileLinkAllCensus", "tblPeopleFileLinkCANCensus", _
            "tblPeopleFileLinkCANCensus_A", "tblPeopleFileLinkCensusSubst", "tblPeopleFileLinkDocument", _
            "tblPeopleFileLinkFORCensus", "tblPeopleFileLinkFRCensus", "tblPeopleFileLinkUKCensus", _
            "tblPeopleFileLinkUSCensus", "tblPeopleFileLinkUSCensus_A", "tblPeopleFileLinkUSCensus_B", _
            "tblPeopleFileLinkUSCensus_C", "tblPeopleFileLinkUSCensus_D", "tblPeopleFileLinkUSCensus_E", _
            "tblPeopleFileLinkUSCensus_F"}
        Dim con As OleDbConnection = gclsDAClooz.Connection
        Dim cmd As New OleDbCommand("SELECT Surname, MarriedNames FROM tblPeople WHERE PersonID = ?", con)
        cmd.Parameters.AddWithValue("@PersonID", PersonID)
        Dim strOwn As String = ""
        Dim lstNames As New ArrayList
        Dim AddName = Sub(strForm As String)
                          Dim strName As String = strForm.Trim
                          If strName = "" OrElse strName.ToUpper = strOwn.ToUpper Then Return
                          If Not lstNames.Cast(Of String).Any(Function(n As String) n.ToUpper = strName.ToUpper) Then lstNames.Add(strName)
                      End Sub
        Dim rdr As OleDbDataReader = cmd.ExecuteReader
        Try
            If rdr.Read Then
                strOwn = SetToString(rdr(0)).Trim
                For Each strMarried As String In SetToString(rdr(1)).Split("|"c)
                    AddName(strMarried)
                Next
            End If
        Finally
            rdr.Close()
        End Try
        For Each strTable As String In astrTables
            cmd = New OleDbCommand("SELECT tblSurname.Surname FROM " & strTable & " INNER JOIN tblSurname ON " & strTable & _
                                   ".SurnameID = tblSurname.SurnameID WHERE " & strTable & ".PersonID = ?", con)
            cmd.Parameters.AddWithValue("@PersonID", PersonID)
            rdr = cmd.ExecuteReader
            Try
                While rdr.Read
                    AddName(SetToString(rdr(0)))
                End While
            Finally
                rdr.Close()
            End Try
        Next
        Return lstNames
    End Function
#End Region

#Region "System settings (tblSystem)"
    Private Const SYSTEM_DB_VERSION As String = "DatabaseVersion"
    Private Const SYSTEM_DB_DATE As String = "DatabaseDate"
    Private Const SYSTEM_SYNC_FILE As String = "SyncFileID"
    Private Const SYSTEM_ALT_ID_TYPE As String = "AlternateIDType"
    Private Const SYSTEM_EXT_SOURCE_ID As String = "ExtSourceIDType"
    Private Const SYSTEM_LEGACY_PATH As String = "LegacyDatabasePath"
    Private Const SYSTEM_LEGACY_NAME As String = "LegacyDatabaseName"
    Private Const SYSTEM_USE_LEGACY As String = "UseLegacy"

    ''' <summary>
    ''' The value stored under Parameter in tblSystem of the open database, Nothing when there is
    ''' none.
    ''' </summary>
    Public Function SystemDBInfoGet(ByVal Parameter As String) As String
        Dim cmd As New OleDbCommand("SELECT [Value] FROM tblSystem WHERE [Parameter] = ?", gclsDAClooz.Connection)
        cmd.Parameters.AddWithValue("@Parameter", Parameter)
        Dim objValue As Object = cmd.ExecuteScalar
        If objValue Is Nothing OrElse IsDBNull(objValue) Then Return Nothing
        Return CStr(objValue)
    End Function

    ''' <summary>
    ''' The version of the open database and the date it was set.
    ''' </summary>
    Public Sub SystemDBInfoGet(ByRef DBVersion As String, ByRef DBDate As String)
        DBVersion = SystemDBInfoGet(SYSTEM_DB_VERSION)
        DBDate = SystemDBInfoGet(SYSTEM_DB_DATE)
    End Sub

    Public Sub SystemDBInfoSet(ByVal DBVersion As String, ByVal DBDate As String)
        SystemDBInfoSetValue(SYSTEM_DB_VERSION, DBVersion)
        SystemDBInfoSetValue(SYSTEM_DB_DATE, DBDate)
    End Sub

    ''' <summary>
    ''' Stores Value under Parameter in tblSystem, adding the row when there is none.
    ''' </summary>
    Public Sub SystemDBInfoSetValue(ByVal Parameter As String, ByVal Value As String)
        Dim cmd As New OleDbCommand("UPDATE tblSystem SET [Value] = ? WHERE [Parameter] = ?", gclsDAClooz.Connection)
        cmd.Parameters.AddWithValue("@Value", If(Value, ""))
        cmd.Parameters.AddWithValue("@Parameter", Parameter)
        If cmd.ExecuteNonQuery() = 0 Then
            cmd = New OleDbCommand("INSERT INTO tblSystem ([Parameter], [Value]) VALUES (?, ?)", gclsDAClooz.Connection)
            cmd.Parameters.AddWithValue("@Parameter", Parameter)
            cmd.Parameters.AddWithValue("@Value", If(Value, ""))
            cmd.ExecuteNonQuery()
        End If
    End Sub

    Private Function SystemDBIntegerGet(ByVal Parameter As String, ByVal DefaultValue As Integer) As Integer
        Dim intValue As Integer
        If Integer.TryParse(SystemDBInfoGet(Parameter), intValue) Then Return intValue
        Return DefaultValue
    End Function

    ''' <summary>
    ''' The primary sync file stored in the open database, with its path and type; -1, "None" and
    ''' None when there is none or it no longer exists.
    ''' </summary>
    Public Function SystemDBSyncFileGet(ByRef FileName As String, ByRef FileType As eFileInterfaceType) As Integer
        Dim intFileID As Integer = SystemDBIntegerGet(SYSTEM_SYNC_FILE, -1)
        FileName = "None"
        FileType = eFileInterfaceType.None
        If intFileID < 0 Then Return -1
        Dim udtFile As cDB_Sync.SyncFile = New cDB_Sync().SyncFileGet(intFileID)
        If udtFile.FileID < 0 Then Return -1
        FileName = udtFile.SyncFilePath
        FileType = udtFile.SyncFileType
        Return intFileID
    End Function

    Public Sub SystemDBSyncFileSet(ByVal FileID As Integer)
        SystemDBInfoSetValue(SYSTEM_SYNC_FILE, CStr(FileID))
    End Sub

    Public Function SystemDBAltIDTypeGet() As eIDType
        Return CType(SystemDBIntegerGet(SYSTEM_ALT_ID_TYPE, eIDType.None), eIDType)
    End Function

    Public Sub SystemDBAltIDTypeSet(ByVal IDType As eIDType)
        SystemDBInfoSetValue(SYSTEM_ALT_ID_TYPE, CStr(CInt(IDType)))
    End Sub

    Public Function SystemDBExtSrcIDTypeGet() As Integer
        Return SystemDBIntegerGet(SYSTEM_EXT_SOURCE_ID, 0)
    End Function

    Public Sub SystemDBExtSrcIDTypeSet(ByVal ExtSourceID As Integer)
        SystemDBInfoSetValue(SYSTEM_EXT_SOURCE_ID, CStr(ExtSourceID))
    End Sub

    ''' <summary>
    ''' The eIDType bits a sync file offers: the local alternate ID always, and each external ID
    ''' that its links (tblSyncRecLink) hold. RefType receives the file's type.
    ''' </summary>
    Public Function GetAvailableIDTypes(ByVal FileID As Integer, ByRef RefType As eFileInterfaceType) As Integer
        Dim intTypes As Integer = eIDType.AlternateID
        RefType = eFileInterfaceType.None
        If FileID < 0 Then Return intTypes
        RefType = New cDB_Sync().SyncFileGet(FileID).SyncFileType
        Dim astrColumns() As String = {"SyncID", "SyncID2", "SyncID3", "SyncID4"}
        Dim aTypes() As eIDType = {eIDType.RIN, eIDType.UserRef, eIDType.AFN, eIDType.FSID}
        For i As Integer = 0 To astrColumns.Length - 1
            Dim cmd As New OleDbCommand("SELECT COUNT(*) FROM tblSyncRecLink WHERE SyncFileID = ? AND " & _
                                        astrColumns(i) & " IS NOT NULL AND " & astrColumns(i) & " <> ''", gclsDAClooz.Connection)
            cmd.Parameters.AddWithValue("@SyncFileID", FileID)
            If CInt(cmd.ExecuteScalar) > 0 Then intTypes = intTypes Or aTypes(i)
        Next
        Return intTypes
    End Function
#End Region

#Region "Legacy database"
    ''' <summary>
    ''' The Legacy database linked to the open Clooz database, Nothing when none is stored.
    ''' </summary>
    Public Function GetLegacyDatabasePath() As String
        Return SystemDBInfoGet(SYSTEM_LEGACY_PATH)
    End Function

    Public Function GetLegacyDatabaseName() As String
        Return SystemDBInfoGet(SYSTEM_LEGACY_NAME)
    End Function

    ''' <summary>
    ''' Stores the full path of the Legacy database and its file name.
    ''' </summary>
    Public Sub SetLegacyDatabasePathName(ByVal LegacyPath As String)
        If LegacyPath Is Nothing Then LegacyPath = ""
        SystemDBInfoSetValue(SYSTEM_LEGACY_PATH, LegacyPath)
        SystemDBInfoSetValue(SYSTEM_LEGACY_NAME, LegacyPath.Substring(LegacyPath.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1))
    End Sub

    Public Function GetUseLegacy() As Boolean
        Dim blnUse As Boolean
        If Boolean.TryParse(SystemDBInfoGet(SYSTEM_USE_LEGACY), blnUse) Then Return blnUse
        Return False
    End Function

    Public Sub SetUseLegacy(ByVal UseLegacy As Boolean)
        SystemDBInfoSetValue(SYSTEM_USE_LEGACY, UseLegacy.ToString)
    End Sub

    ''' <summary>
    ''' True when the system knows a program for Legacy database files (.fdb).
    ''' </summary>
    Public Function IsLegacyPresent() As Boolean
        Try
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(".fdb", False)
                Return key IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' True when another database of this program is at the current version, so that it can be
    ''' read for a transfer (the test cCloozDataAccess.Open makes on opening it).
    ''' </summary>
    Public Function CheckCloozDBVersion(ByVal CloozPath As String) As Boolean
        Dim clsDA As New COLEDBDataAccess
        Try
            clsDA.ConnectionOpen(clsDA(CloozPath))
            Dim cmd As New OleDbCommand("SELECT [Value] FROM tblSystem WHERE [Parameter] = ?", clsDA.Connection)
            cmd.Parameters.AddWithValue("@Parameter", SYSTEM_DB_VERSION)
            Dim iVersion As frmDBUpgrade.eCloozVersion = CType(CInt(frmDBUpgrade.GetDBVersion(SetToString(cmd.ExecuteScalar))), frmDBUpgrade.eCloozVersion)
            Return iVersion >= frmDBUpgrade.eCurrentCloozDBVersion AndAlso iVersion <> frmDBUpgrade.eCloozVersion.v99
        Catch ex As Exception
            Return False
        Finally
            If clsDA.Connection IsNot Nothing AndAlso clsDA.Connection.State <> ConnectionState.Closed Then clsDA.ConnectionClose()
        End Try
    End Function

    ''' <summary>
    ''' Opens the Legacy database on gclsDALegacy and tells whether it is version 6.0 or later
    ''' (tblHR, Item "Version"). The connection is closed again.
    ''' </summary>
    Public Function CheckLegacyVersion(ByVal LegacyPath As String) As Boolean
        If gclsDALegacy Is Nothing Then gclsDALegacy = New COLEDBDataAccess
        If gclsDALegacy.Connection IsNot Nothing AndAlso gclsDALegacy.Connection.State <> ConnectionState.Closed Then
            gclsDALegacy.ConnectionClose()
        End If
        Try
            gclsDALegacy.ConnectionOpen(gclsDALegacy(LegacyPath))
            Dim cmd As New OleDbCommand("SELECT Setting FROM tblHR WHERE Item = ?", gclsDALegacy.Connection)
            cmd.Parameters.AddWithValue("@Item", "Version")
            Dim objVersion As Object = cmd.ExecuteScalar
            If objVersion Is Nothing OrElse IsDBNull(objVersion) Then Return False
            Return Val(CStr(objVersion)) >= 6
        Catch ex As Exception
            Return False
        Finally
            If gclsDALegacy.Connection.State <> ConnectionState.Closed Then gclsDALegacy.ConnectionClose()
        End Try
    End Function

    ''' <summary>
    ''' Compacts a database file: on this machine the files are SQLite, so VACUUM runs on it
    ''' through its own connection. The file must not be open elsewhere.
    ''' </summary>
    Public Sub CompactAccessDB(ByVal DatabasePath As String)
        Dim clsDA As New COLEDBDataAccess
        Dim con As New OleDbConnection(clsDA.Item(DatabasePath))
        Try
            con.Open()
            Dim cmd As New OleDbCommand("VACUUM", con)
            cmd.ExecuteNonQuery()
        Finally
            con.Close()
            con.Dispose()
        End Try
    End Sub
#End Region

#Region "Files and browser"
    Private Function IsWebAddress(ByVal FilePath As String) As Boolean
        Dim strLower As String = FilePath.ToLower
        Return strLower.StartsWith("http") OrElse strLower.StartsWith("www.")
    End Function

    ''' <summary>
    ''' A path under the attached-files root (gbFileRootDirectory) made relative to it; other paths
    ''' and web addresses come back unchanged.
    ''' </summary>
    Public Function GetShortFilePath(ByVal FilePath As String) As String
        If String.IsNullOrEmpty(FilePath) Then Return ""
        Dim strRoot As String = If(gbFileRootDirectory, "").TrimEnd("\"c, "/"c)
        If strRoot = "" OrElse IsWebAddress(FilePath) Then Return FilePath
        If FilePath.Length > strRoot.Length AndAlso FilePath.StartsWith(strRoot, StringComparison.OrdinalIgnoreCase) _
            AndAlso (FilePath(strRoot.Length) = "\"c OrElse FilePath(strRoot.Length) = "/"c) Then
            Return FilePath.Substring(strRoot.Length + 1)
        End If
        Return FilePath
    End Function

    ''' <summary>
    ''' The reverse of GetShortFilePath: a relative path is put under the attached-files root.
    ''' </summary>
    Public Function GetFullFilePath(ByVal FilePath As String) As String
        If String.IsNullOrEmpty(FilePath) Then Return ""
        Dim strRoot As String = If(gbFileRootDirectory, "").TrimEnd("\"c, "/"c)
        If strRoot = "" OrElse IsWebAddress(FilePath) Then Return FilePath
        If FilePath.StartsWith("\") OrElse FilePath.StartsWith("/") OrElse (FilePath.Length > 1 AndAlso FilePath(1) = ":"c) Then
            Return FilePath
        End If
        Return strRoot & "\" & FilePath
    End Function

    ''' <summary>
    ''' Opens a file or a web address with the program the system uses for it: the shell on
    ''' Windows, xdg-open elsewhere (Mono's shell start runs programs only), handed a path with
    ''' forward slashes.
    ''' </summary>
    Public Sub DisplayImage(ByVal FilePath As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            If Not IsWebAddress(FilePath) Then FilePath = FilePath.Replace("\"c, "/"c)
            Dim psiOpener As New ProcessStartInfo("xdg-open", "'" & FilePath.Replace("'", "'\''") & "'")
            psiOpener.UseShellExecute = False
            Process.Start(psiOpener)
        Else
            Process.Start(FilePath)
        End If
    End Sub

    ''' <summary>
    ''' Reads the default value of HKCR\HTTP\shell\open\command, lowercases it and strips quotes. For
    ''' example, "C:\B\b.exe" -1 "%1" becomes c:\b\b.exe -1 %1. The text after the last ".exe" is then
    ''' cut off. Any failure returns an empty string; outside Windows, where no browser is registered
    ''' there, it returns the desktop's opener xdg-open, which starts the browser.
    ''' </summary>
    Public Function getDefaultBrowser() As String
        ' Code examples found at: http://www.codeproject.com/gen/design/openwith.asp
        Dim browser As String = String.Empty
        Dim key As Microsoft.Win32.RegistryKey = Nothing
        Try
            key = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("HTTP\shell\open\command", False)
            'trim off quotes
            browser = key.GetValue(Nothing).ToString().ToLower().Replace("""", "")
            If Not browser.EndsWith(".exe") Then
                'get rid of everything after the ".exe"
                browser = browser.Substring(0, browser.LastIndexOf(".exe") + 4)
            End If
        Catch ex As Exception
        Finally
            ' The key is closed whether or not reading it failed.
            If key IsNot Nothing Then
                key.Close()
            End If
        End Try
        If browser = "" AndAlso Environment.OSVersion.Platform = PlatformID.Unix Then browser = "xdg-open"
        Return browser
    End Function

    ''' <summary>
    ''' True when Internet Explorer is installed (its key under HKLM\Software\Microsoft).
    ''' </summary>
    Public Function hasIEBrowser() As Boolean
        Try
            Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer", False)
                Return key IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
#End Region

End Module
