' Reads the Windows URL cache through wininet to find the most recently visited address, reads the
' default browser's executable from the registry, and starts browser processes. GetLastVisitedURL
' walks cache entries with the find-first/find-next calls and marshals each one into
' INTERNET_CACHE_ENTRY_INFOA. Entries whose URL starts with "Visited:" go into a DataTable, with
' their times converted by FileTimeToDate, and the newest one's address is returned. RunIESync and
' RunBrowserAsync both depend on GetDefaultBrowserPath, show a message box on setup problems and
' then return Nothing. All members are Shared, so no state is kept between calls.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Data
Imports System.Drawing
Imports System.Diagnostics
Imports System.IO

Public Class cIEHistory

#Region "Private Declarations"
    '=========================================================================
    ' Private Declarations
    '=========================================================================

    Public Declare Auto Function FindFirstUrlCacheGroup Lib "wininet.dll" _
               (ByVal dwFlags As Integer, ByVal dwFilter As Integer, ByVal lpSearchCondition As IntPtr, _
                ByVal dwSearchCondition As Integer, ByRef lpGroupId As Long, ByVal lpReserved As IntPtr) As IntPtr

    Public Declare Auto Function FindNextUrlCacheGroup Lib "wininet.dll" _
               (ByVal hFind As IntPtr, ByRef lpGroupId As Long, ByVal lpReserved As IntPtr) As Boolean

    Public Declare Auto Function DeleteUrlCacheGroup Lib "wininet.dll" _
                (ByVal GroupId As Long, ByVal dwFlags As Integer, ByVal lpReserved As IntPtr) As Boolean

    ''' <summary>
    ''' Private closer used for the handles returned by both the group and the entry enumerations.
    ''' </summary>
    Private Declare Auto Function FindCloseUrlCache Lib "wininet.dll" _
                (ByVal hEnumHandle As IntPtr) As Boolean


    ''' <summary>
    ''' The ANSI entry points are aliased, so every string the API returns is read back with
    ''' PtrToStringAnsi.
    ''' </summary>
    Public Declare Auto Function FindFirstUrlCacheEntry Lib "wininet.dll" Alias "FindFirstUrlCacheEntryA" _
                (<MarshalAs(UnmanagedType.LPStr)> ByVal lpszUrlSearchPattern As String, ByVal lpFirstCacheEntryInfo As IntPtr, _
                 ByRef lpdwFirstCacheEntryInfoBufferSize As Integer) As IntPtr

    Public Declare Auto Function FindNextUrlCacheEntry Lib "wininet.dll" Alias "FindNextUrlCacheEntryA" _
         (ByVal hFind As IntPtr, ByVal lpNextCacheEntryInfo As IntPtr, ByRef lpdwNextCacheEntryInfoBufferSize As Integer) As Boolean

    Public Declare Auto Function DeleteUrlCacheEntry Lib "wininet.dll" Alias "DeleteUrlCacheEntryA" _
           (ByVal lpszUrlName As System.IntPtr) As Boolean

    ''' <summary>
    ''' Offsets step by 4 for each pointer, so this layout matches the 32-bit form of the structure,
    ''' 80 bytes in total.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit, Size:=80)> _
    Public Structure INTERNET_CACHE_ENTRY_INFOA
        <FieldOffset(0)> Public dwStructSize As UInteger
        <FieldOffset(4)> Public lpszSourceUrlName As IntPtr
        <FieldOffset(8)> Public lpszLocalFileName As IntPtr
        <FieldOffset(12)> Public CacheEntryType As UInteger
        <FieldOffset(16)> Public dwUseCount As UInteger
        <FieldOffset(20)> Public dwHitRate As UInteger
        <FieldOffset(24)> Public dwSizeLow As UInteger
        <FieldOffset(28)> Public dwSizeHigh As UInteger
        <FieldOffset(32)> Public LastModifiedTime As FILETIME
        <FieldOffset(40)> Public ExpireTime As FILETIME
        <FieldOffset(48)> Public LastAccessTime As FILETIME
        <FieldOffset(56)> Public LastSyncTime As FILETIME
        <FieldOffset(64)> Public lpHeaderInfo As IntPtr
        <FieldOffset(68)> Public dwHeaderInfoSize As UInteger
        <FieldOffset(72)> Public lpszFileExtension As IntPtr
        <FieldOffset(76)> Public dwReserved As UInteger
        ''' <summary>
        ''' Shares offset 76 with dwReserved, so the two fields read the same four bytes, as a union
        ''' would.
        ''' </summary>
        <FieldOffset(76)> Public dwExemptDelta As UInteger
    End Structure

#End Region


    Public Shared Function GetLastVisitedURL() As String
        Dim data() As String
        ' Structure holding the URL Cache Entry
        Dim StructEntry As New INTERNET_CACHE_ENTRY_INFOA

        Dim TheEntry As IntPtr
        Dim BufferSize As Integer = 0
        Dim ReturnBufferSize As Integer = 0
        Dim pUrlEntry As IntPtr = IntPtr.Zero
        Dim hCacheDir As IntPtr = IntPtr.Zero

        Dim GroupId As Long = 0

        '-----------------------------------------------------------
        ' Enumerates the first entry in the cache. You should cal
        ' this before calling FindNextUrlCacheEntry 
        '-----------------------------------------------------------
        hCacheDir = FindFirstUrlCacheGroup(0, 0, IntPtr.Zero, 0, GroupId, IntPtr.Zero)
        ' Read before FindCloseUrlCache, because that call could overwrite the last error code.
        Dim GroupError As Integer = Marshal.GetLastWin32Error
        If Not hCacheDir.Equals(IntPtr.Zero) Then FindCloseUrlCache(hCacheDir)
        If Not hCacheDir.Equals(IntPtr.Zero) And GroupError.Equals(259) Then Return vbNullString

        ' Called first with no buffer, so it fails but writes the size the first entry needs into
        ' ReturnBufferSize.
        hCacheDir = FindFirstUrlCacheEntry("" & 1, IntPtr.Zero, ReturnBufferSize)

        If hCacheDir.Equals(IntPtr.Zero) And Marshal.GetLastWin32Error.Equals(259) Then Return vbNullString


        BufferSize = ReturnBufferSize  'Set buffer to size of first entry...

        TheEntry = Marshal.AllocHGlobal(BufferSize)
        '------------------------------------------------------------
        ' Make the API call again to retrieve the URL info
        '-------------------------------------------------------------
        hCacheDir = FindFirstUrlCacheEntry("" & 1, TheEntry, ReturnBufferSize)
        'hCacheDir is same as CacheEntry (it's our Handle)
        Dim ds As New DataSet
        ds.DataSetName = "Internet History"
        Dim dt As New DataTable("URL History")
        '----------------------------------------------------------
        ' Now add the columns to the DataTable 
        '----------------------------------------------------------
        dt.Columns.Add("Source_Name", GetType(String), Nothing)
        dt.Columns.Add("Local_Name", GetType(String), Nothing)
        dt.Columns.Add("Last_Access", GetType(DateTime), Nothing)
        dt.Columns.Add("Last_Modified", GetType(String), Nothing)
        dt.Columns.Add("Expires", GetType(String), Nothing)
        ds.Tables.Add(dt)

        Dim x As Integer = 0

        Do
            ' Marshal data from the unmanaged block pointed by Handle to a managed
            ' object of the same type as the unmanaged block. 
            '+++++++++++++++++++++++++++++++++++++++++++++++++

            StructEntry = CType(Marshal.PtrToStructure(TheEntry, GetType(INTERNET_CACHE_ENTRY_INFOA)), INTERNET_CACHE_ENTRY_INFOA)
            ' Reset to the buffer's real capacity before each next call, because the API
            ' overwrites ReturnBufferSize with the size it needs.
            ReturnBufferSize = BufferSize

            Dim strSourceName As String = Marshal.PtrToStringAnsi(StructEntry.lpszSourceUrlName)
            Dim addcachef As IntPtr = IntPtr.Zero
            If Not addcachef.Equals(StructEntry.lpszSourceUrlName) Then
                'add url cache entries to table
                Try
                    ' Only "Visited:" entries are kept; a bad string or a failed date conversion
                    ' is swallowed by the empty Catch, so that entry is skipped.
                    If Marshal.PtrToStringAnsi(StructEntry.lpszSourceUrlName).StartsWith("Visited:") Then
                        Dim dr As DataRow = dt.NewRow()
                        dr(0) = Marshal.PtrToStringAnsi(StructEntry.lpszSourceUrlName)
                        dr(1) = Marshal.PtrToStringAnsi(StructEntry.lpszLocalFileName)
                        dr(2) = FileTimeToDate(StructEntry.LastAccessTime)
                        ' Last_Modified and Expires are String columns, so these dates are stored
                        ' as their text form.
                        dr(3) = FileTimeToDate(StructEntry.LastModifiedTime)
                        dr(4) = FileTimeToDate(StructEntry.ExpireTime)
                        dt.Rows.Add(dr)
                    End If

                Catch
                End Try
            End If
            Dim b As Boolean = FindNextUrlCacheEntry(hCacheDir, TheEntry, ReturnBufferSize)

            ' Error 259 after a failed call is taken as the end of the enumeration; it is the
            ' loop's only exit.
            If b = False And Marshal.GetLastWin32Error.Equals(259) Then Exit Do

            ' When the entry needs more room, the buffer grows to the reported size and the same
            ' entry is fetched again; the next pass then marshals it.
            If b = False And ReturnBufferSize > BufferSize Then
                BufferSize = ReturnBufferSize
                Dim t As New System.IntPtr(BufferSize)
                TheEntry = Marshal.ReAllocHGlobal(TheEntry, t)
                b = FindNextUrlCacheEntry(hCacheDir, TheEntry, ReturnBufferSize)
            End If

        Loop
        ' Frees the buffer from AllocHGlobal or ReAllocHGlobal and releases the enumeration
        ' handle.
        Marshal.FreeHGlobal(TheEntry)
        If Not hCacheDir.Equals(IntPtr.Zero) Then FindCloseUrlCache(hCacheDir)

        ' Sorting the view by Last_Access descending puts the newest visit first, and only row 0
        ' is read; with no rows strResult stays "".
        Dim dv As DataView = ds.Tables("URL History").DefaultView
        dv.Sort = "Last_Access DESC"
        Dim strResult As String = ""
        For i As Integer = 0 To dv.Count - 1
            If i = 0 Then
                strResult = dv(i).Item("Source_Name")
            End If

        Next
        data = strResult.Split("@")
        If data(UBound(data)) = "about:blank" Then
            data(UBound(data)) = ""
        End If
        Return data(UBound(data))

    End Function

    ''' <summary>
    ''' Converts a FILETIME, which counts 100-nanosecond ticks since 1601, to a Date. Each half is
    ''' read as signed, so a negative value is rebuilt as unsigned: -1 gives 2^31 + 2147483647 =
    ''' 4294967295.
    ''' </summary>
    Private Shared Function FileTimeToDate(ByVal ft As FILETIME) As Date
        Dim low, high, sec As Double

        If ft.dwLowDateTime < 0 Then
            low = 2 ^ 31 + (ft.dwLowDateTime And Integer.MaxValue)
        Else : low = ft.dwLowDateTime
        End If

        If ft.dwHighDateTime < 0 Then
            high = 2 ^ 31 + (ft.dwHighDateTime And Integer.MaxValue)
        Else : high = ft.dwHighDateTime
        End If
        ' Example: 36,000,000,000 ticks gives 3600 seconds, so hr = 1 and sec = 0, and the date
        ' becomes 1601-01-01 00:00 plus (1 - 4) hours, which is 1600-12-31 21:00.
        sec = (low + (high * (2 ^ 32))) / 10000000
        Dim hr As Double = CLng(sec / 3600)
        sec = sec - (hr * 3600)
        Dim d As Date = DateAdd("h", hr - 4, "1/1/1601 0:00:00 AM")

        d = DateAdd("s", sec, d)
        Return d
    End Function
    Public Shared Function GetDefaultBrowserPath() As String
        Dim browser As String
        ' Opened read-only. A missing key gives an empty path instead of an exception.
        Dim reg As RegistryKey = Registry.ClassesRoot.OpenSubKey("htmlfile\shell\open\command", False)
        If reg Is Nothing Then Return ""

        ' Get The Default Value
        Dim Value As String = reg.GetValue(Nothing, Nothing)
        ' Closed once the default value is read; only the string is used after this.
        reg.Close()
        ' Takes the text between the first pair of double quotes, e.g. "C:\b.exe" "%1" gives
        ' C:\b.exe. A command with no quote has no second part and gives an empty path.
        Dim parts() As String = Value.Split(Chr(34))
        If parts.Length > 1 Then browser = parts(1)
        If browser Is Nothing Then
            browser = ""
        End If

        Return browser
    End Function

    '-------------------------------------------------------------------------------------------'
    '-------------------------------------------------------------------------------------------'
    '------------------------ [RUN IE SYNC] ----------------------------------------------------'
    '-------------------------------------------------------------------------------------------'
    Public Shared Function RunIESync(ByVal URL As String) As Process
        ' Requires the registry command to point at this exact path; any other value, including
        ' "", gets a message box and the function returns Nothing.
        If GetDefaultBrowserPath() <> "C:\Program Files\Internet Explorer\iexplore.exe" Then
            MsgBox("Default browser shuld be 'C:\Program Files\Internet Explorer\iexplore.exe'", MsgBoxStyle.Critical, "Error")
        Else
            Dim LResult As Process
            Dim pInfo As System.Diagnostics.ProcessStartInfo
            Dim rdr As StreamReader
            Dim strError As String
            pInfo = New System.Diagnostics.ProcessStartInfo(cIEHistory.GetDefaultBrowserPath(), URL)
            ' Output is redirected and shell execute is off; both are required for the process to
            ' start hidden with StandardOutput readable.
            pInfo.RedirectStandardOutput = True
            pInfo.WindowStyle = ProcessWindowStyle.Hidden
            pInfo.UseShellExecute = False

            LResult = Process.Start(pInfo)

            rdr = LResult.StandardOutput
            ' Waits at most 2000 ms. If the process is still running after that, the loop reads
            ' its output once; ReadToEnd blocks until the stream closes.
            LResult.WaitForExit(2000)
            Do While Not LResult.HasExited
                ' Read all available output 
                strError = rdr.ReadToEnd
                Exit Do
            Loop

            ' Returned whether or not the process has exited, so the caller may get a live
            ' process.
            Return LResult
        End If
    End Function



    ''' <summary>
    ''' Starts the given browser with the URL and returns at once. Any failure, or an empty path,
    ''' shows a message box and returns Nothing.
    ''' </summary>
    Public Shared Function RunBrowserAsync(BrowserPath As String, Url As String) As Process
        Try
            If BrowserPath = "" Then
                MsgBox("Default browser was not found on your computer.", MsgBoxStyle.Critical, "Error")
            Else
                Dim tmp As Process = Process.Start(BrowserPath, Url)
                ' Lets the caller handle the Exited event of the returned process.
                tmp.EnableRaisingEvents = True
                Return tmp
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Function

End Class
