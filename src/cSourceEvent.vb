''' <summary>
''' Only this module's SourceListener field handles this event.
''' </summary>
Public Class cSourceEvent
    'this class handles the sources 
    Public Delegate Sub DisplaySourceEventHandler(ByRef fSource As Form, ByVal SourceType As CBLDoc.DocTypeEnum, ByVal iSourceID As Integer)
    Public Event DisplaySource As DisplaySourceEventHandler

End Class
