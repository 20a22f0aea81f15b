''' <summary>
''' Holds the shared database file paths, connections and current import data-access object for the
''' program. CreateImportDBAccess closes any previous import object, then builds one for the chosen
''' source format, and opens a file only when a path is given. CreateConnections closes and reopens
''' the main and tooltip connections, then loads tooltip data, so gstrCloozDBName must be set before
''' it is called. CloseConnections shuts down every connection this module tracks and clears the
''' import object.
''' </summary>
Public Module modOpenDatabase
    Public gstrCloozDBName As String = ""
    Public gstrLegacyDBName As String = ""
    ''' <summary>
    ''' The tooltip database path is fixed at module start, taken from the application's startup
    ''' folder.
    ''' </summary>
    Public gstrCloozTTName As String = Application.StartupPath & "\Clooz3.dbm"
    Public gstrCloozDBNameToConvert As String = ""
    Public gstrCloozDBNameToArchive As String = ""

    Public Enum eFileInterfaceType
        None
        Clooz
        Legacy
        GEDCOM
        RootsMagic
        TMG
        FHist
        AncQuest
        FTM
    End Enum

    Public blSuccessful As Boolean
    Public blNew As Boolean
    Public blConversion As Boolean

    Public gconClooz As New System.Data.OleDb.OleDbConnection
    Public gconLegacy As New System.Data.OleDb.OleDbConnection
    Public oCloozConnToConvert As New System.Data.OleDb.OleDbConnection
    Public glbImportDBAccess As IExtDataAccess = Nothing


    Public mnuMRU(4) As String

    Public Function CreateImportDBAccess(atype As eFileInterfaceType, Optional filepath As String = "") As Boolean
        ' Make sure existing instance of this class closes the database connection,
        ' and, at that point, destroys the object.

        If glbImportDBAccess IsNot Nothing Then
            ' Errors from Close are swallowed so that a stale or already closed import object
            ' cannot stop a new one from being created.
            Try
                glbImportDBAccess.Close()
            Catch ex As Exception
                'Do nothing. If the connection did not exist or was already closed
            End Try
        End If
        Select Case atype
            Case eFileInterfaceType.Clooz
                glbImportDBAccess = New cCloozDataAccess
            Case eFileInterfaceType.GEDCOM
                glbImportDBAccess = New cGEDCOMDataAccess
            Case eFileInterfaceType.Legacy
                glbImportDBAccess = New cLegacyDataAccess
            Case eFileInterfaceType.RootsMagic
                glbImportDBAccess = New cRMDataAccess
            Case eFileInterfaceType.TMG
                glbImportDBAccess = New cTMGDataAccess
            Case eFileInterfaceType.FHist
                glbImportDBAccess = New cFHDataAccess
            Case eFileInterfaceType.AncQuest
                glbImportDBAccess = New cAQDataAccess
            Case eFileInterfaceType.FTM
                glbImportDBAccess = New cFTMDataAccess
            Case eFileInterfaceType.None
                glbImportDBAccess = Nothing
            Case Else
        End Select
        ' When no path is given, True is returned whatever the type; otherwise the result comes
        ' from the new object's Open.
        If filepath <> "" Then
            Return glbImportDBAccess.Open(filepath)
        End If
        Return True
    End Function

    Public Function CreateConnections(Optional ByVal blNew As Boolean = False) As String
        ' Close any connections which may have been left open already.
        If gclsDAClooz.Connection.State <> ConnectionState.Closed Then gclsDAClooz.ConnectionClose()
        If gclsTTClooz.Connection.State <> ConnectionState.Closed Then gclsTTClooz.ConnectionClose()

        gclsDAClooz.ConnectionOpen(gclsDAClooz(gstrCloozDBName))
        gclsTTClooz.ConnectionOpen(gclsTTClooz(gstrCloozTTName))
        LoadTooltipDatabase()
    End Function

    Public Sub CloseConnections()

        Try
            Call gclsDAClooz.ConnectionClose()
            If Not gclsDALegacy Is Nothing Then Call gclsDALegacy.ConnectionClose()
            Call gclsTTClooz.ConnectionClose()
            ' The import object's connection and then the object itself are closed before it is
            ' dropped, so the next CreateImportDBAccess starts with nothing left open.
            If Not (glbImportDBAccess Is Nothing) Then
                glbImportDBAccess.ConnectionClose()
                glbImportDBAccess.Close()
                glbImportDBAccess = Nothing
            End If

            If oCloozConnToConvert.State <> ConnectionState.Closed Then oCloozConnToConvert.Close()
            oCloozConnToConvert.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Module
