' Keeps the program's settings as name/value pairs in the shared Hashtable ghtSettings and
' persists them to "CLOOZ Config.xml" in the all-users application data folder. SetupAppData
' creates that folder and copies a default file from the startup folder when none is there, so
' SettingsGet has a file to read into a new Hashtable. SettingsSave rebuilds the file from a fixed
' list of keys, filling a default for any key the table lacks, and overwrites it whole.
' CheckGridConfig compares the stored "Config Version" with CURRENT_CONFIG_VERSION. When the
' stored version is older or absent, ResetGridConfig removes every grid, link grid and virtual
' tree key from ghtSettings and saves straight away.
Imports System.Data
Imports System.Windows.Forms
Imports System.IO

Module MSettings
#Region " Class Variables "
    Private Const CONFIG_TRACKER_FILE_NAME As String = "\LastConfig.xml"
    ''' <summary>
    ''' SettingsSave creates these two columns and SettingsGet reads them back from Tables(0), so a
    ''' file written by one is readable by the other only while both use these same names.
    ''' </summary>
    Private Const CONFIG_COL_NAME As String = "Name"
    Private Const CONFIG_COL_VALUE As String = "Value"

    ''' <summary>
    ''' The string text of each key, not the constant's identifier, is what SettingsSave stores in
    ''' the Name column and what SettingsGet uses as the Hashtable key. If a string is changed, the
    ''' value saved under the old text no longer matches: SettingsGet still loads it under the old
    ''' name, while SettingsSave does not find the new name and writes its default instead.
    ''' </summary>
    Public Const CONFIG_APP_VERSION As String = "Application Version"
    Public Const CONFIG_IMP_GUID As String = "Implementation GUID"
    Public Const CONFIG_VERSION As String = "Config Version"
    ''' <summary>
    ''' CheckGridConfig compares this with the stored value through Val. Raising it makes every file
    ''' with a lower "Config Version" lose its saved grid, link grid and virtual tree entries at the
    ''' next check.
    ''' </summary>
    Public Const CURRENT_CONFIG_VERSION As String = "3021"

    ''' <summary>
    ''' Each of the ten path keys gets its own row in SettingsSave, which lists them one by one
    ''' rather than in a loop, so another path key would need both a constant and its own block
    ''' there.
    ''' </summary>
    Public Const CONFIG_DB_PATH1 As String = "Previous DB Path1"
    Public Const CONFIG_DB_PATH2 As String = "Previous DB Path2"
    Public Const CONFIG_DB_PATH3 As String = "Previous DB Path3"
    Public Const CONFIG_DB_PATH4 As String = "Previous DB Path4"
    Public Const CONFIG_DB_PATH5 As String = "Previous DB Path5"
    Public Const CONFIG_DB_PATH6 As String = "Previous DB Path6"
    Public Const CONFIG_DB_PATH7 As String = "Previous DB Path7"
    Public Const CONFIG_DB_PATH8 As String = "Previous DB Path8"
    Public Const CONFIG_DB_PATH9 As String = "Previous DB Path9"
    Public Const CONFIG_DB_PATH10 As String = "Previous DB Path10"
    Public Const CONFIG_USER_NAME As String = "User Name"
    Public Const CONFIG_USE_PREV_DB As String = "Use previous DB"
    Public Const CONFIG_USE_PREV_USER_NAME As String = "Use previous User Name"
    Public Const CONFIG_COMPACT_ON_EXIT As String = "Compact Database on Exit"
    Public Const CONFIG_ARCHIVE_ON_EXIT As String = "Archive Database on Exit"
    Public Const CONFIG_TXFR_MONTH_FORMAT As String = "Month format in date conversions"
    Public Const CONFIG_TXFR_MONTH_CAPS As String = "Use CAPS for month name"
    Public Const CONFIG_MEDIA_ROOT_DIR As String = "Attached files root directory"
    Public Const CONFIG_DISPLAY_STATE As String = "Main Window Form state"
    Public Const CONFIG_DISPLAY_WIDTH As String = "Main Window Form Width"
    Public Const CONFIG_DISPLAY_HEIGHT As String = "Main Window Form Height"
    Public Const CONFIG_DISPLAY_X As String = "Main Window Form X"
    Public Const CONFIG_DISPLAY_Y As String = "Main Window Form Y"
    Public Const CONFIG_REPORT_VIEWER_STATE As String = "Report viewer Form state"
    Public Const CONFIG_REPORT_VIEWER_WIDTH As String = "Report viewer Form Normal Width"
    Public Const CONFIG_REPORT_VIEWER_HEIGHT As String = "Report viewer Form Normal Height"
    Public Const CONFIG_REPORT_VIEWER_X As String = "Report viewer Form Normal X"
    Public Const CONFIG_REPORT_VIEWER_Y As String = "Report viewer Form Normal Y"
    Public Const CONFIG_ALERT_ON_COMPACT_FAILURES As String = "Alert on compaction failures"
    Public Const CONFIG_APPEND_DATE_ARCHIVE As String = "Append date to archive filenames"
    Public Const CONFIG_MAX_MRU As String = "MAX number of MRUs"
    Public Const CONFIG_MEDIA_TOOL_EXPAND As String = "Open Media Tool Expanded"
    Public Const CONFIG_MEDIA_TOOL_SUBFOLDERS As String = "Autocheck Media Search Subfolders"
    Public Const CONFIG_CITE_SOURCE_FOR_NAME As String = "Cite source for names"
    Public Const CONFIG_DAYS_TIL_EXPIRE As String = "Days til exipiration"
    Public Const CONFIG_SHOW_EXPIRE_WARNING As String = "Show expiration warning"
    Public Const CONFIG_DO_NOT_USE_IE As String = "Do not use Internet Explorer"
    Public Const CONFIG_SERIAL As String = "Serial Number"
    Public Const CONFIG_REGISTERED As String = "Registered"
    Public Const CONFIG_UPDATES As String = "APP Updates"
    Public Const CONFIG_SOURCE_LIST_CONTENT As String = "Source List Content"
    Public Const CONFIG_WARN_DUPLICATE_PFN As String = "Warn for dupl PFN"
    Public Const CONFIG_WARN_MISSING_PFN As String = "Warn for missing PFN"
    Public Const CONFIG_AUTO_FILL_VITALS As String = "Auto Fill Vitals"
    Public Const CONFIG_ASK_BIRTH_VITAL As String = "Ask Overwrite Birth Vital"
    Public Const CONFIG_ASK_MARRIAGE_VITAL As String = "Ask Overwrite Marriage Vital"
    Public Const CONFIG_ASK_DEATH_VITAL As String = "AskOverwrite Death Vital"
    Public Const CONFIG_DEFAULT_SCREEN As String = "Show tree as default"
    Public Const CONFIG_CANADA As String = "Canadian Census"
    Public Const CONFIG_FRANCE As String = "French Census"
    Public Const CONFIG_GERMANY As String = "German Census"
    Public Const CONFIG_IRELAND As String = "Irish Census"
    Public Const CONFIG_NORWAY As String = "Nrowegian Census"
    Public Const CONFIG_UK As String = "UK Census"
    Public Const CONFIG_US As String = "US Census"
    Public Const CONFIG_ALT_ID_IMPORT As String = "AltID Import"
    Public Const CONFIG_ALT_ID_EXPORT As String = "AltID Export"
    Public Const CONFIG_SRC_SPLITTER As String = "Source Splitter"
    Public Const CONFIG_SHOW_LOG_ON_SUCCESS As String = "Show log on success"
    ''' <summary>
    ''' Neither this key nor DEMO_CHK_ERROR nor CONFIG_APP_VERSION is among the keys SettingsSave
    ''' writes, so a value kept under any of them in the Hashtable never reaches the file.
    ''' </summary>
    Public Const TRACKER_LAST_CONFIG As String = "Last Config Path"
    Public Const DEMO_CHK_ERROR As String = "Invalid Install"

    Public Const CONFIG_GRID_PEOPLE As String = "Grid People"
    Public Const CONFIG_GRID_BUSINESSES As String = "Grid Businesses"
    Public Const CONFIG_GRID_BUILDINGS As String = "Grid Buildings"
    Public Const CONFIG_GRID_ALL_CENSUSES As String = "Grid All Censuses"
    Public Const CONFIG_GRID_CAN_CENSUSES As String = "Grid Canadian Censuses"
    Public Const CONFIG_GRID_FR_CENSUSES As String = "Grid French Censuses"
    Public Const CONFIG_GRID_GER_CENSUSES As String = "Grid Germany Censuses"
    Public Const CONFIG_GRID_IR_CENSUSES As String = "Grid Irish Censuses"
    Public Const CONFIG_GRID_NRW_CENSUSES As String = "Grid Norwegian Censuses"
    Public Const CONFIG_GRID_UK_CENSUSES As String = "Grid UK Censuses"
    Public Const CONFIG_GRID_US_CENSUSES As String = "Grid US Censuses"
    Public Const CONFIG_GRID_SUBST As String = "Grid Substitutes"
    Public Const CONFIG_GRID_DOCUMENTS As String = "Grid Documents"
    Public Const CONFIG_GRID_IMAGES As String = "Grid Images"
    Public Const CONFIG_GRID_SOURCES As String = "Grid Sources"
    Public Const CONFIG_GRID_REASEARCHES As String = "Grid Researches"
    Public Const CONFIG_GRID_REPOSITORIES As String = "Grid Repositories"
    Public Const CONFIG_GRID_FILELINKS As String = "Grid FileLinks"
    Public Const CONFIG_GRID_LISTS As String = "Grid Lists"

    ''' <summary>
    ''' SettingsSave writes one row per entry, in this order, with an empty-string default.
    ''' CONFIG_GRID_LISTS is not in this array, so ResetGridConfig removes that key but SettingsSave
    ''' never writes it.
    ''' </summary>
    Private mastrGridLayout() As String = {CONFIG_GRID_PEOPLE, CONFIG_GRID_BUSINESSES, CONFIG_GRID_BUILDINGS, _
        CONFIG_GRID_ALL_CENSUSES, CONFIG_GRID_CAN_CENSUSES, CONFIG_GRID_FR_CENSUSES, CONFIG_GRID_GER_CENSUSES, _
        CONFIG_GRID_IR_CENSUSES, CONFIG_GRID_NRW_CENSUSES, CONFIG_GRID_UK_CENSUSES, CONFIG_GRID_US_CENSUSES, _
        CONFIG_GRID_SUBST, CONFIG_GRID_DOCUMENTS, CONFIG_GRID_IMAGES, CONFIG_GRID_SOURCES, _
        CONFIG_GRID_REASEARCHES, CONFIG_GRID_REPOSITORIES, CONFIG_GRID_FILELINKS}

    Public Const CONFIG_LINKGRID_BUILDINGS As String = "LinkGrid Buildings"
    Public Const CONFIG_LINKGRID_ALL_CENSUSES As String = "LinkGrid All Censuses"
    Public Const CONFIG_LINKGRID_CAN_CENSUSES As String = "LinkGrid Canadian Censuses"
    Public Const CONFIG_LINKGRID_FR_CENSUSES As String = "LinkGrid French Censuses"
    Public Const CONFIG_LINKGRID_GER_CENSUSES As String = "LinkGrid Germany Censuses"
    Public Const CONFIG_LINKGRID_IR_CENSUSES As String = "LinkGrid Irish Censuses"
    Public Const CONFIG_LINKGRID_NRW_CENSUSES As String = "LinkGrid Norwegian Censuses"
    Public Const CONFIG_LINKGRID_UK_CENSUSES As String = "LinkGrid UK Censuses"
    Public Const CONFIG_LINKGRID_US_CENSUSES As String = "LinkGrid US Censuses"
    Public Const CONFIG_LINKGRID_DIRECTORY As String = "LinkGrid Substitutes"
    Public Const CONFIG_LINKGRID_DOCUMENTS As String = "LinkGrid Documents"
    Public Const CONFIG_LINKGRID_IMAGES As String = "LinkGrid Images"
    Public Const CONFIG_LINKGRID_REASEARCH As String = "LinkGrid Research"
    ''' <summary>
    ''' Link grid keys work the same way: one saved row each in array order, an empty default, and
    ''' each one is removed by ResetGridConfig.
    ''' </summary>
    Private linkGRIDLayout() As String = {CONFIG_LINKGRID_BUILDINGS, _
        CONFIG_LINKGRID_ALL_CENSUSES, CONFIG_LINKGRID_CAN_CENSUSES, CONFIG_LINKGRID_FR_CENSUSES, CONFIG_LINKGRID_GER_CENSUSES, _
        CONFIG_LINKGRID_IR_CENSUSES, CONFIG_LINKGRID_NRW_CENSUSES, CONFIG_LINKGRID_UK_CENSUSES, CONFIG_LINKGRID_US_CENSUSES, _
        CONFIG_LINKGRID_DIRECTORY, CONFIG_LINKGRID_DOCUMENTS, CONFIG_LINKGRID_IMAGES, CONFIG_LINKGRID_REASEARCH}

    Public Const CONFIG_LINKGRID_BUILDINGS_BUS As String = "LinkGrid Buildings Business"
    Public Const CONFIG_LINKGRID_CAN_CENSUSES_BUS As String = "LinkGrid Canadian Censuses Business"
    Public Const CONFIG_LINKGRID_US_CENSUSES_BUS As String = "LinkGrid US Censuses Business"
    Public Const CONFIG_LINKGRID_DIRECTORY_BUS As String = "LinkGrid Substitutes Business"
    Public Const CONFIG_LINKGRID_DOCUMENTS_BUS As String = "LinkGrid Documents Business"
    Public Const CONFIG_LINKGRID_IMAGES_BUS As String = "LinkGrid Images Business"
    Public Const CONFIG_LINKGRID_REASEARCH_BUS As String = "LinkGrid Research Business"
    ''' <summary>
    ''' Business link grid keys are written after the plain link grid keys, again one row each with
    ''' an empty default, and every one is also removed by ResetGridConfig.
    ''' </summary>
    Private linkGRIDBUSLayout() As String = {CONFIG_LINKGRID_BUILDINGS_BUS, _
          CONFIG_LINKGRID_CAN_CENSUSES_BUS, CONFIG_LINKGRID_US_CENSUSES_BUS, _
          CONFIG_LINKGRID_DIRECTORY_BUS, CONFIG_LINKGRID_DOCUMENTS_BUS, CONFIG_LINKGRID_IMAGES_BUS, _
          CONFIG_LINKGRID_REASEARCH_BUS}
    Public Const CONFIG_VTREE_PEOPLE As String = "Virtual Tree People"
    Public Const CONFIG_VTREE_BUSINESSES As String = "Virtual Tree Businesses"
    Public Const CONFIG_VTREE_BUILDINGS As String = "Virtual Tree Buildings"
    Public Const CONFIG_VTREE_ALL_CENSUSES As String = "Virtual Tree All Censuses"
    Public Const CONFIG_VTREE_CAN_CENSUSES As String = "Virtual Tree Canadian Censuses"
    Public Const CONFIG_VTREE_FR_CENSUSES As String = "Virtual Tree French Censuses"
    Public Const CONFIG_VTREE_GER_CENSUSES As String = "Virtual Tree Germany Censuses"
    Public Const CONFIG_VTREE_IR_CENSUSES As String = "Virtual Tree Irish Censuses"
    Public Const CONFIG_VTREE_NRW_CENSUSES As String = "Virtual Tree Norwegian Censuses"
    Public Const CONFIG_VTREE_UK_CENSUSES As String = "Virtual Tree UK Censuses"
    Public Const CONFIG_VTREE_US_CENSUSES As String = "Virtual Tree US Censuses"
    Public Const CONFIG_VTREE_SUBST As String = "Virtual Tree Substitutes"
    Public Const CONFIG_VTREE_DOCUMENTS As String = "Virtual Tree Documents"
    Public Const CONFIG_VTREE_IMAGES As String = "Virtual Tree Images"
    Public Const CONFIG_VTREE_SOURCES As String = "Virtual Tree Sources"
    Public Const CONFIG_VTREE_REASEARCHES As String = "Virtual Tree Researches"
    Public Const CONFIG_VTREE_REPOSITORIES As String = "Virtual Tree Repositories"

    ''' <summary>
    ''' Virtual tree keys are the last rows SettingsSave writes. This list and the VTREE removals in
    ''' ResetGridConfig name the same keys, so a key added here must also be added there, or it
    ''' keeps its saved value through a reset.
    ''' </summary>
    Private mastrVirtualTreeLayout() As String = {CONFIG_VTREE_PEOPLE, CONFIG_VTREE_BUSINESSES, _
        CONFIG_VTREE_BUILDINGS, CONFIG_VTREE_ALL_CENSUSES, CONFIG_VTREE_CAN_CENSUSES, _
        CONFIG_VTREE_FR_CENSUSES, CONFIG_VTREE_GER_CENSUSES, CONFIG_VTREE_IR_CENSUSES, _
        CONFIG_VTREE_NRW_CENSUSES, CONFIG_VTREE_UK_CENSUSES, CONFIG_VTREE_US_CENSUSES, _
        CONFIG_VTREE_SUBST, CONFIG_VTREE_DOCUMENTS, CONFIG_VTREE_IMAGES, CONFIG_VTREE_SOURCES, _
        CONFIG_VTREE_REASEARCHES, CONFIG_VTREE_REPOSITORIES}

    ''' <summary>
    ''' The settings table shared across the program. CheckGridConfig and ResetGridConfig change it
    ''' in place, and ResetGridConfig saves it. SettingsGet does not fill it; it returns a separate
    ''' new table. Keys and values are untyped Objects, so callers convert values themselves.
    ''' </summary>
    Friend ghtSettings As New Hashtable
    ''' <summary>
    ''' Evaluated once, when the module is first used. It joins the all-users application data
    ''' folder, the company name and the product name, with no trailing backslash, and every file
    ''' path here appends "\CLOOZ Config.xml" to it.
    ''' </summary>
    Public App_Data_Path As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & Application.CompanyName & "\" & Application.ProductName
    ''' <summary>
    ''' Stays empty until SetupAppData derives it from the per-user application data path.
    ''' </summary>
    Public User_App_Data_Path As String = ""
#End Region

    ''' <summary>
    ''' Reads the whole config file into a fresh Hashtable, with each row's Name as key and Value as
    ''' value. The file must exist and its first table must hold both columns. A missing file or
    ''' table raises an exception to the caller, and no partial table is returned.
    ''' </summary>
    Public Function SettingsGet() As Hashtable
        Dim htSettings As New Hashtable
        Dim dtAllSettings As New DataTable("CLOOZ Config")
        Dim dsStoredConfig As New DataSet("CLOOZ")
        Dim dsDefaults As New DataSet

        ' A file written by SettingsSave carries its schema inline, so both columns come back
        ' typed as String. A file without a schema has its columns inferred from element text,
        ' which also yields strings.
        dsStoredConfig.ReadXml(App_Data_Path & "\CLOOZ Config.xml")

        ' Only the first table is read, which matches SettingsSave, which writes a single table.
        For Each oDr As DataRow In dsStoredConfig.Tables(0).Rows
            ' Add is used rather than assigning through Item, so a Name that appears in two rows
            ' throws here instead of the later row replacing the earlier one.
            htSettings.Add(oDr(CONFIG_COL_NAME), oDr(CONFIG_COL_VALUE))
        Next

        ' Each call returns a new table that shares nothing with ghtSettings unless the caller
        ' assigns it there.
        Return htSettings

    End Function

    ''' <summary>
    ''' Rebuilds the file from scratch instead of updating it. A new two-column table gets one row
    ''' per listed key, taken from Settings when the key is present or from a fixed default when
    ''' not, and the file is then overwritten. Keys in Settings that are not listed here are not
    ''' written, so they are gone after the next SettingsGet.
    ''' </summary>
    Public Sub SettingsSave(ByVal Settings As Hashtable)

        Dim dtAllSettings As New DataTable("CLOOZ Config")
        Dim dsAllSettings As New DataSet("CLOOZ")
        Dim dsDefaults As New DataSet
        Dim dr As DataRow

        ' Both columns are String, so the Integer and Boolean defaults below are stored as text,
        ' for example 4 as "4" and True as "True". Values taken from Settings are likewise
        ' converted to text when assigned.
        dtAllSettings.Columns.Add(CONFIG_COL_NAME, Type.GetType("System.String"))
        dtAllSettings.Columns.Add(CONFIG_COL_VALUE, Type.GetType("System.String"))

        ' Every block follows this pattern: a new row, the name, then the value from Settings when
        ' ContainsKey is true (even if that stored value is empty) or the default otherwise, and
        ' finally Rows.Add. Rows reach the file in code order, and a row that is never added is
        ' not saved.
        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_IMP_GUID
        ' The GUID row is the only one whose missing-key branch also writes back into Settings;
        ' for every other missing key the default goes only into the file.
        If Settings.ContainsKey(CONFIG_IMP_GUID) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_IMP_GUID)
        Else
            ' The new GUID is also stored in Settings, so later saves write the same GUID.
            Settings.Item(CONFIG_IMP_GUID) = Guid.NewGuid.ToString
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_IMP_GUID)
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_MAX_MRU
        If Settings.ContainsKey(CONFIG_MAX_MRU) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_MAX_MRU)
        Else
            ' The Integer 4 is stored as the text "4", like any other default.
            dr(CONFIG_COL_VALUE) = 4
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH1
        If Settings.ContainsKey(CONFIG_DB_PATH1) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH1)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH2
        If Settings.ContainsKey(CONFIG_DB_PATH2) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH2)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH3
        If Settings.ContainsKey(CONFIG_DB_PATH3) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH3)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH4
        If Settings.ContainsKey(CONFIG_DB_PATH4) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH4)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH5
        If Settings.ContainsKey(CONFIG_DB_PATH5) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH5)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH6
        If Settings.ContainsKey(CONFIG_DB_PATH6) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH6)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH7
        If Settings.ContainsKey(CONFIG_DB_PATH7) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH7)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH8
        If Settings.ContainsKey(CONFIG_DB_PATH8) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH8)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH9
        If Settings.ContainsKey(CONFIG_DB_PATH9) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH9)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DB_PATH10
        If Settings.ContainsKey(CONFIG_DB_PATH10) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DB_PATH10)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_USER_NAME
        If Settings.ContainsKey(CONFIG_USER_NAME) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_USER_NAME)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_SOURCE_LIST_CONTENT
        If Settings.ContainsKey(CONFIG_SOURCE_LIST_CONTENT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_SOURCE_LIST_CONTENT)
        Else
            dr(CONFIG_COL_VALUE) = "Title"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_USE_PREV_DB
        If Settings.ContainsKey(CONFIG_USE_PREV_DB) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_USE_PREV_DB)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_USE_PREV_USER_NAME
        If Settings.ContainsKey(CONFIG_USE_PREV_USER_NAME) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_USE_PREV_USER_NAME)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_COMPACT_ON_EXIT
        If Settings.ContainsKey(CONFIG_COMPACT_ON_EXIT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_COMPACT_ON_EXIT)
        Else
            ' Most yes/no defaults here are the strings "True" and "False", while the census keys
            ' further down use the Boolean True. Both end up as "True" in the file because the
            ' column is String.
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ALERT_ON_COMPACT_FAILURES
        If Settings.ContainsKey(CONFIG_ALERT_ON_COMPACT_FAILURES) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ALERT_ON_COMPACT_FAILURES)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_APPEND_DATE_ARCHIVE
        If Settings.ContainsKey(CONFIG_APPEND_DATE_ARCHIVE) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_APPEND_DATE_ARCHIVE)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ARCHIVE_ON_EXIT
        If Settings.ContainsKey(CONFIG_ARCHIVE_ON_EXIT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ARCHIVE_ON_EXIT)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_MEDIA_TOOL_EXPAND
        If Settings.ContainsKey(CONFIG_MEDIA_TOOL_EXPAND) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_MEDIA_TOOL_EXPAND)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_MEDIA_TOOL_SUBFOLDERS
        If Settings.ContainsKey(CONFIG_MEDIA_TOOL_SUBFOLDERS) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_MEDIA_TOOL_SUBFOLDERS)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_TXFR_MONTH_FORMAT
        If Settings.ContainsKey(CONFIG_TXFR_MONTH_FORMAT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_TXFR_MONTH_FORMAT)
        Else
            dr(CONFIG_COL_VALUE) = "0"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_TXFR_MONTH_CAPS
        If Settings.ContainsKey(CONFIG_TXFR_MONTH_CAPS) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_TXFR_MONTH_CAPS)
        Else
            dr(CONFIG_COL_VALUE) = "0"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_MEDIA_ROOT_DIR
        If Settings.ContainsKey(CONFIG_MEDIA_ROOT_DIR) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_MEDIA_ROOT_DIR)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_WARN_DUPLICATE_PFN
        If Settings.ContainsKey(CONFIG_WARN_DUPLICATE_PFN) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_WARN_DUPLICATE_PFN)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_WARN_MISSING_PFN
        If Settings.ContainsKey(CONFIG_WARN_MISSING_PFN) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_WARN_MISSING_PFN)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_CITE_SOURCE_FOR_NAME
        If Settings.ContainsKey(CONFIG_CITE_SOURCE_FOR_NAME) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_CITE_SOURCE_FOR_NAME)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_AUTO_FILL_VITALS
        If Settings.ContainsKey(CONFIG_AUTO_FILL_VITALS) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_AUTO_FILL_VITALS)
        Else
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ASK_BIRTH_VITAL
        If Settings.ContainsKey(CONFIG_ASK_BIRTH_VITAL) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ASK_BIRTH_VITAL)
        Else
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ASK_MARRIAGE_VITAL
        If Settings.ContainsKey(CONFIG_ASK_MARRIAGE_VITAL) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ASK_MARRIAGE_VITAL)
        Else
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ASK_DEATH_VITAL
        If Settings.ContainsKey(CONFIG_ASK_DEATH_VITAL) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ASK_DEATH_VITAL)
        Else
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_SRC_SPLITTER
        If Settings.ContainsKey(CONFIG_SRC_SPLITTER) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_SRC_SPLITTER)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DISPLAY_STATE
        If Settings.ContainsKey(CONFIG_DISPLAY_STATE) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DISPLAY_STATE)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DISPLAY_WIDTH
        If Settings.ContainsKey(CONFIG_DISPLAY_WIDTH) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DISPLAY_WIDTH)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DISPLAY_HEIGHT
        If Settings.ContainsKey(CONFIG_DISPLAY_HEIGHT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DISPLAY_HEIGHT)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DISPLAY_X
        If Settings.ContainsKey(CONFIG_DISPLAY_X) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DISPLAY_X)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DISPLAY_Y
        If Settings.ContainsKey(CONFIG_DISPLAY_Y) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DISPLAY_Y)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_REPORT_VIEWER_STATE
        If Settings.ContainsKey(CONFIG_REPORT_VIEWER_STATE) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_REPORT_VIEWER_STATE)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_REPORT_VIEWER_WIDTH
        If Settings.ContainsKey(CONFIG_REPORT_VIEWER_WIDTH) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_REPORT_VIEWER_WIDTH)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_REPORT_VIEWER_HEIGHT
        If Settings.ContainsKey(CONFIG_REPORT_VIEWER_HEIGHT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_REPORT_VIEWER_HEIGHT)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_REPORT_VIEWER_X
        If Settings.ContainsKey(CONFIG_REPORT_VIEWER_X) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_REPORT_VIEWER_X)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_REPORT_VIEWER_Y
        If Settings.ContainsKey(CONFIG_REPORT_VIEWER_Y) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_REPORT_VIEWER_Y)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_SERIAL
        If Settings.ContainsKey(CONFIG_SERIAL) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_SERIAL)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_REGISTERED
        If Settings.ContainsKey(CONFIG_REGISTERED) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_REGISTERED)
        Else
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_UPDATES
        If Settings.ContainsKey(CONFIG_UPDATES) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_UPDATES)
        Else
            ' This default is the string "1", not a number, and SettingsGet returns it as text.
            dr(CONFIG_COL_VALUE) = "1"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_SHOW_EXPIRE_WARNING
        If Settings.ContainsKey(CONFIG_SHOW_EXPIRE_WARNING) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_SHOW_EXPIRE_WARNING)
        Else
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DO_NOT_USE_IE
        If Settings.ContainsKey(CONFIG_DO_NOT_USE_IE) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DO_NOT_USE_IE)
        Else
            dr(CONFIG_COL_VALUE) = "False"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DAYS_TIL_EXPIRE
        If Settings.ContainsKey(CONFIG_DAYS_TIL_EXPIRE) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DAYS_TIL_EXPIRE)
        Else
            ' The Integer 30 becomes "30" in the file, so readers get a string and must convert
            ' it.
            dr(CONFIG_COL_VALUE) = 30
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_VERSION
        If Settings.ContainsKey(CONFIG_VERSION) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_VERSION)
        Else
            ' When Settings has no version, an empty string is saved. Val reads it as 0, so the
            ' next CheckGridConfig treats the file as older than CURRENT_CONFIG_VERSION and resets
            ' the layout keys.
            dr(CONFIG_COL_VALUE) = ""
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ALT_ID_IMPORT
        If Settings.ContainsKey(CONFIG_ALT_ID_IMPORT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ALT_ID_IMPORT)
        Else
            dr(CONFIG_COL_VALUE) = "0"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_ALT_ID_EXPORT
        If Settings.ContainsKey(CONFIG_ALT_ID_EXPORT) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_ALT_ID_EXPORT)
        Else
            dr(CONFIG_COL_VALUE) = "0"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_SHOW_LOG_ON_SUCCESS
        If Settings.ContainsKey(CONFIG_SHOW_LOG_ON_SUCCESS) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_SHOW_LOG_ON_SUCCESS)
        Else
            dr(CONFIG_COL_VALUE) = "True"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_DEFAULT_SCREEN
        If Settings.ContainsKey(CONFIG_DEFAULT_SCREEN) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_DEFAULT_SCREEN)
        Else
            dr(CONFIG_COL_VALUE) = "GRID"
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_CANADA
        If Settings.ContainsKey(CONFIG_CANADA) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_CANADA)
        Else
            ' The census flags default to the Boolean True, which is stored as "True".
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_FRANCE
        If Settings.ContainsKey(CONFIG_FRANCE) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_FRANCE)
        Else
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_GERMANY
        If Settings.ContainsKey(CONFIG_GERMANY) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_GERMANY)
        Else
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_IRELAND
        If Settings.ContainsKey(CONFIG_IRELAND) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_IRELAND)
        Else
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_NORWAY
        If Settings.ContainsKey(CONFIG_NORWAY) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_NORWAY)
        Else
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_UK
        If Settings.ContainsKey(CONFIG_UK) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_UK)
        Else
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        dr = dtAllSettings.NewRow
        dr(CONFIG_COL_NAME) = CONFIG_US
        If Settings.ContainsKey(CONFIG_US) Then
            dr(CONFIG_COL_VALUE) = Settings.Item(CONFIG_US)
        Else
            dr(CONFIG_COL_VALUE) = True
        End If
        dtAllSettings.Rows.Add(dr)

        ' The four loops write the layout arrays after the individually listed keys.
        ' ResetGridConfig relies on the empty default here: once a key is removed from the table,
        ' this loop writes "" for it.
        For Each strConfigCol As String In mastrGridLayout
            dr = dtAllSettings.NewRow
            dr(CONFIG_COL_NAME) = strConfigCol
            If Settings.ContainsKey(strConfigCol) Then
                dr(CONFIG_COL_VALUE) = Settings.Item(strConfigCol)
            Else
                dr(CONFIG_COL_VALUE) = ""
            End If
            dtAllSettings.Rows.Add(dr)
        Next

        ' The link grid rows follow the grid rows. The arrays together must not repeat a name,
        ' because SettingsGet's Add fails on a duplicate Name.
        For Each strLinkConfigCol As String In linkGRIDLayout
            dr = dtAllSettings.NewRow
            dr(CONFIG_COL_NAME) = strLinkConfigCol
            If Settings.ContainsKey(strLinkConfigCol) Then
                dr(CONFIG_COL_VALUE) = Settings.Item(strLinkConfigCol)
            Else
                dr(CONFIG_COL_VALUE) = ""
            End If
            dtAllSettings.Rows.Add(dr)
        Next

        For Each strLinkBusConfigCol As String In linkGRIDBUSLayout
            dr = dtAllSettings.NewRow
            dr(CONFIG_COL_NAME) = strLinkBusConfigCol
            If Settings.ContainsKey(strLinkBusConfigCol) Then
                dr(CONFIG_COL_VALUE) = Settings.Item(strLinkBusConfigCol)
            Else
                dr(CONFIG_COL_VALUE) = ""
            End If
            dtAllSettings.Rows.Add(dr)
        Next

        For Each strVirtualTreeConfigCol As String In mastrVirtualTreeLayout
            dr = dtAllSettings.NewRow
            dr(CONFIG_COL_NAME) = strVirtualTreeConfigCol
            If Settings.ContainsKey(strVirtualTreeConfigCol) Then
                dr(CONFIG_COL_VALUE) = Settings.Item(strVirtualTreeConfigCol)
            Else
                dr(CONFIG_COL_VALUE) = ""
            End If
            dtAllSettings.Rows.Add(dr)
        Next

        ' The table goes into a DataSet so WriteXml can emit it with its schema. WriteSchema
        ' stores the String column types in the file, and SettingsGet reads the columns back as
        ' those types.
        dsAllSettings.Tables.Add(dtAllSettings)
        ' WriteXml replaces any existing file at this path. It needs App_Data_Path to exist as a
        ' folder, and SetupAppData creates that folder.
        dsAllSettings.WriteXml(App_Data_Path & "\CLOOZ Config.xml", XmlWriteMode.WriteSchema)

    End Sub

    ''' <summary>
    ''' Decides from the stored "Config Version" whether the saved grid, link grid and virtual tree
    ''' entries are kept. It works on ghtSettings, so on an empty table it adds the version, resets,
    ''' and SettingsSave overwrites the file with defaults for every key. Example: "3020" gives 3020
    ''' &lt; 3021, so the version becomes "3021" and a reset runs; "3021" or "3100" exits with
    ''' nothing changed.
    ''' </summary>
    Public Sub CheckGridConfig()
        If ghtSettings.ContainsKey(CONFIG_VERSION) Then
            ' Only a stored version below CURRENT_CONFIG_VERSION resets the layouts. An equal or
            ' higher value exits and keeps them. Values read from the file are strings and the
            ' constant is a string, so both are converted to numbers before they are compared.
            If Val(ghtSettings.Item(CONFIG_VERSION)) < Val(CURRENT_CONFIG_VERSION) Then
                ' The version is updated before ResetGridConfig because that call saves
                ' ghtSettings. The new version goes into the same write, so the next check exits
                ' instead of resetting again.
                ghtSettings.Item(CONFIG_VERSION) = CURRENT_CONFIG_VERSION
            Else
                Exit Sub
            End If
        Else
            ' ContainsKey was false on this branch, so Add cannot meet a duplicate here.
            ghtSettings.Add(CONFIG_VERSION, CURRENT_CONFIG_VERSION)
        End If

        ' Only the two reset paths reach this call; the Else branch above has already exited.
        ResetGridConfig()
    End Sub

    ''' <summary>
    ''' Removes from ghtSettings every key in the four layout arrays, plus CONFIG_GRID_LISTS, and
    ''' saves at once. Because SettingsSave writes an empty string for any listed key the table
    ''' lacks, the file then holds "" for each of these entries, and the in-memory table has no such
    ''' keys at all. Other settings are written unchanged.
    ''' </summary>
    Public Sub ResetGridConfig()
        ' Each guard skips a key that is already absent. This list must stay in step with the
        ' arrays, since a layout key not removed here keeps its saved value through a reset.
        If ghtSettings.ContainsKey(CONFIG_GRID_ALL_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_ALL_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_BUILDINGS) Then ghtSettings.Remove(CONFIG_GRID_BUILDINGS)
        If ghtSettings.ContainsKey(CONFIG_GRID_BUSINESSES) Then ghtSettings.Remove(CONFIG_GRID_BUSINESSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_CAN_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_CAN_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_DOCUMENTS) Then ghtSettings.Remove(CONFIG_GRID_DOCUMENTS)
        If ghtSettings.ContainsKey(CONFIG_GRID_FR_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_FR_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_GER_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_GER_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_IMAGES) Then ghtSettings.Remove(CONFIG_GRID_IMAGES)
        If ghtSettings.ContainsKey(CONFIG_GRID_IR_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_IR_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_LISTS) Then ghtSettings.Remove(CONFIG_GRID_LISTS)
        If ghtSettings.ContainsKey(CONFIG_GRID_NRW_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_NRW_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_PEOPLE) Then ghtSettings.Remove(CONFIG_GRID_PEOPLE)
        If ghtSettings.ContainsKey(CONFIG_GRID_REASEARCHES) Then ghtSettings.Remove(CONFIG_GRID_REASEARCHES)
        If ghtSettings.ContainsKey(CONFIG_GRID_REPOSITORIES) Then ghtSettings.Remove(CONFIG_GRID_REPOSITORIES)
        If ghtSettings.ContainsKey(CONFIG_GRID_SOURCES) Then ghtSettings.Remove(CONFIG_GRID_SOURCES)
        If ghtSettings.ContainsKey(CONFIG_GRID_SUBST) Then ghtSettings.Remove(CONFIG_GRID_SUBST)
        If ghtSettings.ContainsKey(CONFIG_GRID_UK_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_UK_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_US_CENSUSES) Then ghtSettings.Remove(CONFIG_GRID_US_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_GRID_FILELINKS) Then ghtSettings.Remove(CONFIG_GRID_FILELINKS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_ALL_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_ALL_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_BUILDINGS) Then ghtSettings.Remove(CONFIG_LINKGRID_BUILDINGS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_CAN_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_CAN_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_DOCUMENTS) Then ghtSettings.Remove(CONFIG_LINKGRID_DOCUMENTS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_FR_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_FR_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_GER_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_GER_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_IMAGES) Then ghtSettings.Remove(CONFIG_LINKGRID_IMAGES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_IR_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_IR_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_NRW_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_NRW_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_REASEARCH) Then ghtSettings.Remove(CONFIG_LINKGRID_REASEARCH)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_DIRECTORY) Then ghtSettings.Remove(CONFIG_LINKGRID_DIRECTORY)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_UK_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_UK_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_US_CENSUSES) Then ghtSettings.Remove(CONFIG_LINKGRID_US_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_BUILDINGS_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_BUILDINGS_BUS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_CAN_CENSUSES_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_CAN_CENSUSES_BUS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_DOCUMENTS_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_DOCUMENTS_BUS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_IMAGES_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_IMAGES_BUS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_REASEARCH_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_REASEARCH_BUS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_DIRECTORY_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_DIRECTORY_BUS)
        If ghtSettings.ContainsKey(CONFIG_LINKGRID_US_CENSUSES_BUS) Then ghtSettings.Remove(CONFIG_LINKGRID_US_CENSUSES_BUS)
        If ghtSettings.ContainsKey(CONFIG_VTREE_ALL_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_ALL_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_BUILDINGS) Then ghtSettings.Remove(CONFIG_VTREE_BUILDINGS)
        If ghtSettings.ContainsKey(CONFIG_VTREE_BUSINESSES) Then ghtSettings.Remove(CONFIG_VTREE_BUSINESSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_CAN_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_CAN_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_DOCUMENTS) Then ghtSettings.Remove(CONFIG_VTREE_DOCUMENTS)
        If ghtSettings.ContainsKey(CONFIG_VTREE_FR_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_FR_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_GER_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_GER_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_IMAGES) Then ghtSettings.Remove(CONFIG_VTREE_IMAGES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_IR_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_IR_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_NRW_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_NRW_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_PEOPLE) Then ghtSettings.Remove(CONFIG_VTREE_PEOPLE)
        If ghtSettings.ContainsKey(CONFIG_VTREE_REASEARCHES) Then ghtSettings.Remove(CONFIG_VTREE_REASEARCHES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_REPOSITORIES) Then ghtSettings.Remove(CONFIG_VTREE_REPOSITORIES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_SOURCES) Then ghtSettings.Remove(CONFIG_VTREE_SOURCES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_SUBST) Then ghtSettings.Remove(CONFIG_VTREE_SUBST)
        If ghtSettings.ContainsKey(CONFIG_VTREE_UK_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_UK_CENSUSES)
        If ghtSettings.ContainsKey(CONFIG_VTREE_US_CENSUSES) Then ghtSettings.Remove(CONFIG_VTREE_US_CENSUSES)
        ' Saves ghtSettings itself, so a GUID is created and added to it if none is present, and
        ' every other missing key is written with its default.
        MSettings.SettingsSave(MSettings.ghtSettings)
    End Sub

    ' this sub will setup the data in the correct customer data path (AllUsers or CurrentUser)
    '   it will copy the default xml files into the custom folder so the app can use it
    Public Sub SetupAppData()

        ' CreateDirectory also creates missing parent folders such as the company folder, so one
        ' call covers the whole path.
        If Not Directory.Exists(MSettings.App_Data_Path) Then
            Directory.CreateDirectory(MSettings.App_Data_Path)
        End If

        ' An existing saved file is never overwritten here. Only when no file is present is the
        ' default copied from the program's startup folder, and File.Copy throws if that default
        ' is missing there.
        If Not File.Exists(MSettings.App_Data_Path & "\CLOOZ Config.xml") Then
            File.Copy(Application.StartupPath & "\CLOOZ Config.xml", MSettings.App_Data_Path & "\CLOOZ Config.xml")
        End If

        Dim tmpIndex As Integer
        ' Reading UserAppDataPath creates that folder if it does not exist. Its path ends with the
        ' company, product and version folders.
        Dim tmpString As String = Application.UserAppDataPath
        ' IndexOf finds the first occurrence of the product name, so the cut is made after the
        ' first place it appears anywhere in the path.
        tmpIndex = tmpString.IndexOf(Application.ProductName)
        MSettings.User_App_Data_Path = tmpString.Substring(0, tmpIndex + Application.ProductName.Length)
        If Not Directory.Exists(MSettings.User_App_Data_Path) Then
            Directory.CreateDirectory(MSettings.User_App_Data_Path)
        End If
        ' Deletes the version folder that reading UserAppDataPath created, leaving the
        ' product-level folder kept in User_App_Data_Path. Without the recursive flag,
        ' Directory.Delete throws an IOException if that folder holds any files or subfolders.
        Directory.Delete(tmpString)
    End Sub


End Module
