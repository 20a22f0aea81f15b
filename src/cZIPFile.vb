Option Explicit On
Imports System.IO
Imports ICSharpCode.SharpZipLib.Checksum
Imports ICSharpCode.SharpZipLib.Core
Imports ICSharpCode.SharpZipLib.Zip

''' <summary>
''' Zips one or two files into a new zip file. Each file is compressed on a lowest-priority thread
''' while the calling thread pumps window messages until that thread ends.
''' </summary>
Public Class cZIPFile
    Private mclsException As Exception
    Private mblnIsCompleted As Boolean
    Private mclsThread As Threading.Thread
	Private mstrFileName As String
	Private mstrFileName1 As String
	Private mstrFileName2 As String
	Private mblnCancel As Boolean
    Private mstrmStreamToZip As FileStream
    Private mstrmZipStream As ZipOutputStream
    Private mstrmZipFile As FileStream
	Private mstrBackupPath As String = ""

#Region "PROPERTIES"
	Public Property BackupPath() As String
		Get
			Return mstrBackupPath
		End Get
		Set(ByVal Value As String)
			' Only one trailing backslash is removed, so "C:\Backup\" becomes "C:\Backup".
			If Value.EndsWith("\") Then
				Value = Value.Substring(0, Value.Length - 1)
			End If
			mstrBackupPath = Value
		End Set
	End Property


#End Region

#Region " Functions in this Class "

    ' - ZipFile          : Zips a single file
    ' - ZipFile2         : Zips 2 File
    ' - ZipFileThread    : Runs as a thread and does the zipping
    ' - Dispose          : Remember this is a DLL so dispose off objects
    ' - HasErrors        : Boolean function when there are errors
    ' - Exception        : Error handling
    ' - ISCompleted      : Check if the process has completed
#End Region

#Region " Zip a file"
	''' <summary>
    ''' Function to Zip 1 file
    ''' </summary>
    ''' <param name="strFileToZip1">Full path of file to zip FROM Folder</param>
    ''' <param name="strZippedFile">Full path of Zipped file</param>
    ''' <param name="nCompressionLevel">Compression level</param>
    Public Sub ZipFile(ByVal strFileToZip1 As String, ByVal strZippedFile As String, ByVal nCompressionLevel As Integer)

        ' First we Check if the input file exists
        If Not File.Exists(strFileToZip1) Then
            Throw New FileNotFoundException("The specified file " & _
                                      strFileToZip1 & " could not be found. " & _
                                      "Zipping aborted.")
        End If

        ' Set the Filenames to Zip
        mstrFileName1 = strFileToZip1
        mblnIsCompleted = False
        mclsException = Nothing

        ' Create our Zip Stream (the Zip file to process)
        mstrmZipFile = File.Create(strZippedFile)

        mstrmZipStream = New ZipOutputStream(mstrmZipFile)
        mstrmZipStream.SetLevel(nCompressionLevel)

        ' Set the current File to Zip
        mstrFileName = mstrFileName1

        ' Explicitly open the File. Once we have opened it
        ' and assigned the handle we are all good to GO
        mstrmStreamToZip = New FileStream(strFileToZip1, FileMode.Open, FileAccess.Read)

        ' Now create a thread by passing the address of the function
        ' we need to run to the Threading object.
        mclsThread = New Threading.Thread(AddressOf ZipFileThread)

        ' Run as a LOW Priority (choose Lowest,Low,Normal,High)
        ' as we do not want to hog up the PC or other thingies
        mclsThread.Priority = Threading.ThreadPriority.Lowest

        ' Start the Thread !
        mclsThread.Start()

        ' Here we wait until the thread has completed but clear
        ' any Window messages if we happen to be in a WinApp
        ' so that the CPU is not hogged up and the main window
        ' can respond when we are doing this :-)
        While Not mblnIsCompleted
            ' This loop ends only because ZipFileThread sets mblnIsCompleted in its Finally block,
            ' even after a failure. A failure is stored in mclsException and is not thrown here.
            Windows.Forms.Application.DoEvents()
        End While

        ' Since are done with one file we need to tell the LIB
        ' or we will mess everything up so we call some cleanup
        ' operations here.

        ' Tell the Library we are done with this file
        mstrmZipStream.Finish()

        ' Close the Zip Output Stream
        mstrmZipStream.Close()

        ' Close stream to zip
        mstrmStreamToZip.Close()

        ' Release our stream object so that it is not hogging
        ' up system memory
        Dim objError As Exception = mclsException
        Me.Dispose()
        mclsException = objError

    End Sub
#End Region

#Region "Zip two files"
	''' <summary>
	''' Runs the same steps as ZipFile once per file, and both entries go into the one zip stream.
	''' </summary>
	Public Sub ZipFile2(ByVal strFileToZip1 As String, ByVal strFileToZip2 As String, ByVal strZippedFile As String, ByVal nCompressionLevel As Integer)

        ' First we Check if the 2 input files exist
        If Not File.Exists(strFileToZip1) Then
            Throw New FileNotFoundException("The specified file " & _
                                      strFileToZip1 & " could not be found. " & _
                                      "Zipping aborted.")
        End If
        If Not File.Exists(strFileToZip2) Then
            Throw New FileNotFoundException("The specified file " & _
                                      strFileToZip2 & " could not be found. " & _
                                      "Zipping aborted.")
        End If
        ' Set the Filenames to Zip
        mstrFileName1 = strFileToZip1
        mstrFileName2 = strFileToZip2
        mblnIsCompleted = False
        mclsException = Nothing

        ' Create our Zip Stream (the Zip file to process)
        mstrmZipFile = File.Create(strZippedFile)

        mstrmZipStream = New ZipOutputStream(mstrmZipFile)
        mstrmZipStream.SetLevel(nCompressionLevel)

        ' Set the current File to Zip
        mstrFileName = mstrFileName1

        ' Explicitly open the File. Once we have opened it
        ' and assigned the handle we are all good to GO
        mstrmStreamToZip = New FileStream(strFileToZip1, FileMode.Open, FileAccess.Read)

        ' Now create a thread by passing the address of the function
        ' we need to run to the Threading object.
        mclsThread = New Threading.Thread(AddressOf ZipFileThread)

        ' Run as a LOW Priority (choose Lowest,Low,Normal,High)
        ' as we do not want to hog up the PC or other thingies
        mclsThread.Priority = Threading.ThreadPriority.Lowest

        ' Start the Thread !
        mclsThread.Start()

        ' Here we wait until the thread has completed but clear
        ' any Window messages if we happen to be in a WinApp
        ' so that the CPU is not hogged up and the main window
        ' can respond when we are doing this :-)
        While Not mblnIsCompleted
            Windows.Forms.Application.DoEvents()
        End While

        ' Allow for Completion flag
        mblnIsCompleted = False

        ' Since are done with Zipping the first file we need to tell the LIB
        ' or we will mess everything up so we call some cleanup
        ' stuff here.

        ' Set the current file to Zip to the Second File
        mstrFileName = mstrFileName2

        ' Open the Second File to Zip
        mstrmStreamToZip.Close()
        mstrmStreamToZip = New FileStream(strFileToZip2, FileMode.Open, FileAccess.Read)

        ' Create and Start the Compressor thread
        mclsThread = New Threading.Thread(AddressOf ZipFileThread)
        mclsThread.Priority = Threading.ThreadPriority.Lowest

        mclsThread.Start()

        ' Monitor the Thread again
        ' till it is completed
        While Not mblnIsCompleted
            Windows.Forms.Application.DoEvents()
        End While


        ' Tell the Library we are done with both files
        ' we add files 1 at a time so we do not need to specify
        ' in a list
        mstrmZipStream.Finish()

        ' Close the Zip Output Stream
        mstrmZipStream.Close()

        ' Close the individual file stream
        mstrmStreamToZip.Close()

        ' Release our stream object so that it is not hogging
        ' up system memory
        Dim objError As Exception = mclsException
        Me.Dispose()
        mclsException = objError

    End Sub
#End Region

#Region "ZipFile Function that runs as a Thread"

	''' <summary>
	''' Worker body. Reads the whole file into one buffer, then writes it as a single entry named by
	''' the file name alone.
	''' </summary>
	Private Sub ZipFileThread()

		Try
            Dim aryBlob() As Byte

            Dim strName() As String
            Dim objCrc32 As ICSharpCode.SharpZipLib.Checksum.Crc32
            Dim objZipEntry As ZipEntry
            Dim strmReader As FileStream
            Dim strFileName As String

            ' The ReDim uses Length minus one as the upper bound, so the buffer is exactly the
            ' file size. A zero-byte file gives an empty array. A file over 2 GB overflows CInt,
            ' and the Catch below stores that error.
            Try

                ' Strip filename from path.
                ' We strip the path by getting the
                ' filename part only and use that

                strName = mstrFileName.Split("\"c, "/"c)
                ' "C:\data\family.mdb" gives the entry name "family.mdb", so folders are not kept
                ' in the zip.
                strFileName = strName(UBound(strName))

                ' Bring our Object in to being pointing at our file to Zip
                strmReader = File.OpenRead(mstrFileName)

                ' Determine file size and set up a buffer to receive data.
                ReDim aryBlob(CInt(strmReader.Length - 1))

                ' Read our data from the file
                strmReader.Read(aryBlob, 0, aryBlob.Length)

                ' Allow for GUI
                Windows.Forms.Application.DoEvents()

                ' Create a ZipEntry for this file....
                objZipEntry = New ZipEntry(strFileName)
                ' The entry is stamped with the current time, not the file's last write time.
                objZipEntry.DateTime = DateTime.Now
                ' Size and Crc are set before PutNextEntry so that the entry header carries them.
                objZipEntry.Size = strmReader.Length

                ' Close the Stream as we have read all the data
                strmReader.Close()

                ' Get a Crc32 object
                objCrc32 = New Crc32
                ' The checksum covers the whole buffer, which is the whole file.
                objCrc32.Reset()
                objCrc32.Update(aryBlob)
                objZipEntry.Crc = objCrc32.Value

                ' Put the ZipEntry > bytes into the Zip file...
                mstrmZipStream.PutNextEntry(objZipEntry)

                ' Write the Byte Array to the Zip Stream
                mstrmZipStream.Write(aryBlob, 0, aryBlob.Length)

            Catch objException As Exception

                ' Catch ANY errors during the process

                If Not strmReader Is Nothing Then
                    strmReader.Close()
                End If

                mclsException = objException

            End Try
		Finally
			' Set in Finally so the waiting loop in ZipFile or ZipFile2 always ends, whether the
			' work succeeded or failed.
			mblnIsCompleted = True
		End Try

	End Sub
#End Region

#Region " Dispose "
    ''' <summary>
    ''' Releases the streams and clears the stored file names and exception.
    ''' </summary>
    Public Sub Dispose()
        ' Make sure this thing is disposed of properly
        ' by calling the correct destructors

        ' Destroy the ZipOutputStream Object
        If Not mstrmZipStream Is Nothing Then
            ' After ZipFile or ZipFile2 the stream is already finished, so this branch runs only
            ' when Dispose is called by itself.
            If Not mstrmZipStream.IsFinished Then
                mstrmZipStream.Finish()
                mstrmZipStream.Close()
            End If
            mstrmZipStream = Nothing
        End If

        ' Destroy and cleanup the Stream object we use
        ' to Zip files to
		If Not mstrmStreamToZip Is Nothing Then
			mstrmStreamToZip.Close()
		End If
		mstrmStreamToZip = Nothing

        ' Destroy and cleanup the ZipFile Stream to Compress the file to
		If Not mstrmZipFile Is Nothing Then
			mstrmZipFile.Close()
		End If
		mstrmZipFile = Nothing

        ' Destroy the Zipping Thread
        mclsThread = Nothing

		mstrFileName1 = Nothing
		mstrFileName2 = Nothing
        mclsException = Nothing

    End Sub
#End Region

#Region "Check for Errors"
	''' <summary>
	''' True only while an exception from ZipFileThread is stored. Dispose sets it back to Nothing.
	''' </summary>
	Public Function HasErrors() As Boolean
		If mclsException Is Nothing Then
			Return False
		Else
			Return True
		End If
	End Function
#End Region

#Region "Expose the Error Object"

	Public Property Exception() As Exception
		Get
			Return mclsException
		End Get
		Set(ByVal Value As Exception)
			mclsException = Value
		End Set
	End Property
#End Region

#Region "Check for Completion"
	''' <summary>
	''' Stays True once a worker thread has ended. ZipFile and ZipFile2 set it back to False before
	''' starting, and ZipFile2 also between its two files.
	''' </summary>
	Public Function IsCompleted() As Boolean
		Return mblnIsCompleted
	End Function
#End Region


	Public Property Cancel() As Boolean
		Get
			Return mblnCancel
		End Get
		Set(ByVal Value As Boolean)
			mblnCancel = Value
		End Set
	End Property

End Class
