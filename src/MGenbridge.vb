Imports System.Text
Imports System.Runtime.InteropServices
''' <summary>
''' Native entry points are declared only when the GBFUNC_DLL compile symbol is defined, each bound
''' by name with the cdecl calling convention. Module-level state is shared by every call: a
''' 15000-character result buffer, its size as passed to the library, a 2000-character message
''' buffer, and an in-use flag. OpenGB initialises the library, then opens the project. It sets the
''' flag only when the open returns 0. Reading calls go in between, and CloseGB ends the session and
''' clears the flag.
''' </summary>
Module MGenbridge

	'Uses the Genbridge DLL to open and read a genealogy project.

#Region " Declarations "


#If GBFUNC_DLL Then
#Region " API Calls "

	''' <summary>
	''' StringBuilder arguments are marshalled as writable character buffers, so the native side
	''' fills Dest and aMessage in place. Their capacity is the space it has to write into.
	''' </summary>
	<DllImport("GBFUNC.Dll", EntryPoint:="GbVersion", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbVersion(ByVal dest As StringBuilder) As Integer
	End Function

	''' <summary>
	''' The shown caller passes 1 as datatype, iBufferSize as buffer_size and sbDest as Dest, so
	''' buffer_size describes the same buffer that Dest points to.
	''' </summary>
	<DllImport("GBFUNC.Dll", EntryPoint:="GbInit", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbInit(ByVal datatype As Integer, ByVal buffer_size As Integer, _
			ByVal Dest As StringBuilder, _
			ByVal aMessage As StringBuilder) As Integer
	End Function

	''' <summary>
	''' The shown caller passes the project path with the underscore suffix and everything after it
	''' removed.
	''' </summary>
	<DllImport("GBFUNC.Dll", EntryPoint:="GbOpen", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbOpen(ByVal filename As String, _
		ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbConfig", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbConfig(ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbEventList", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbEventList(ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	''' <summary>
	''' The record calls that follow share one shape: an integer selector, the Dest result buffer
	''' and the aMessage buffer, with an Integer return. The shown code interprets the return only
	''' for the open and close calls, where 0 means success.
	''' </summary>
	<DllImport("GBFUNC.Dll", EntryPoint:="GbIndiv", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbIndiv(ByVal RecNo As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbName", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbName(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbRelative", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbRelative(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbEvent", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbEvent(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbEventDirect", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbEventDirect(ByVal index As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbExhibit", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbExhibit(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbPrimExhibit", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbPrimExhibit(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbTagType", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbTagType(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbTagTypeDirect", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbTagTypeDirect(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbCitation", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbCitation(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbSource", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbSource(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbRepository", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbRepository(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbPlaces", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbPlaces(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbPlacesDirect", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbPlacesDirect(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbTask", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbTask(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbFlags", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbFlags(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbWitness", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbWitness(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbMiscellaneous", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbMiscellaneous(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	<DllImport("GBFUNC.Dll", EntryPoint:="GbRecall", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbRecall(ByVal first As Integer, ByVal Dest As StringBuilder, ByVal aMessage As StringBuilder) As Integer
	End Function

	'Closes the project
	<DllImport("GBFUNC.Dll", EntryPoint:="GbClose", CallingConvention:=CallingConvention.Cdecl)>
	Public Function GbClose(ByVal aMessage As StringBuilder) As Integer
	End Function

#End Region
#End If

	''' <summary>
	''' The capacity must stay equal to iBufferSize. GbInit is told the buffer holds iBufferSize
	''' characters, so raising iBufferSize alone would let the library believe it has more room than
	''' sbDest provides.
	''' </summary>
	Public sbDest As StringBuilder = New StringBuilder(15000)
	Public iBufferSize As Integer = 15000

	''' <summary>
	''' Replaced with a new 2000-character builder before each open and close, so text from an
	''' earlier call does not carry over.
	''' </summary>
	Public sbMessage As StringBuilder = New StringBuilder(2000)
	''' <summary>
	''' True only between an open that returned 0 and the next CloseGB. While it is set, OpenGB
	''' refuses to open another project.
	''' </summary>
	Public bInUse As Boolean = False


#End Region

	''' <summary>
	''' Returns False at once when a project is already open, without calling the library.
	''' </summary>
	Public Function OpenGB(ByVal filepath As String) As Boolean
		'Opens the project
		Dim iOpen As Integer
		If bInUse Then Return False

		sbMessage = New StringBuilder(2000)

		Dim r As Integer = GbInit(1, iBufferSize, sbDest, sbMessage)
		' The selected file must contain an underscore. If it does not, the user is warned and
		' nothing is opened. GbInit has already run by this point.
		Dim i As Integer = filepath.LastIndexOf("_")
		If i < 0 Then
			MessageBox.Show("TMG project file was not selected (_.pjc)", "Selection Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return False
		End If

		' Cuts the path at its last underscore, so "Family_.pjc" becomes "Family", and this base
		' name is what GbOpen receives.
		filepath = filepath.Remove(i, filepath.Length - i)
		iOpen = GbOpen(filepath, sbMessage)

		Dim isOpen As Boolean
		' The right-hand "=" is a comparison, so the flag becomes True only when GbOpen returned
		' 0.
		bInUse = iOpen = 0
		isOpen = bInUse

		Return isOpen
	End Function

	''' <summary>
	''' Clears the in-use flag whatever GbClose returns, so a later OpenGB is allowed even when the
	''' close reported a failure.
	''' </summary>
	Public Function CloseGB() As Boolean
		sbMessage = New StringBuilder(2000)
		Dim iClose As Integer = GbClose(sbMessage)
		bInUse = False
		' IIf returns Object, and this value is converted back to Boolean on assignment. The
		' result is True only for a return code of 0.
		Dim isClosed As Boolean = IIf(iClose = 0, True, False)

		Return isClosed
	End Function

End Module
