''' <summary>
''' Holds one link record between a person and a document as plain get/set properties over private
''' fields, with no validation or logic; integer IDs stay 0 and text values stay Nothing until set,
''' and DocumentLinksCollection stores these records and looks them up by ID.
''' </summary>
Public Class DocumentLink
    ''' <summary>
    ''' Key matched by DocumentLinksCollection.FindByID; nothing here keeps it unique, so when two
    ''' records share an ID the lookup returns whichever comes first in the list.
    ''' </summary>
    Private mID As Integer
    Private mDocTypeID As Integer
    Private mPersonID As Integer
    Private mDocumentID As Integer
    ''' <summary>
    ''' Backs the TypeText property, not a property named Type.
    ''' </summary>
    Private mType As String
    ''' <summary>
    ''' Held as text, so any string, including Nothing or a non-number, is accepted with no range
    ''' check.
    ''' </summary>
    Private mYear As String
    Private mLocation As String
    ''' <summary>
    ''' Backs the EventText property.
    ''' </summary>
    Private mEvent As String
    Private mSplitOut As Boolean

    Public Overloads Property ID() As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property

    Public Overloads Property DocTypeID() As Integer
        Get
            Return mDocTypeID
        End Get
        Set(ByVal value As Integer)
            mDocTypeID = value
        End Set
    End Property

    Public Overloads Property PersonID() As Integer
        Get
            Return mPersonID
        End Get
        Set(ByVal value As Integer)
            mPersonID = value
        End Set
    End Property

    Public Overloads Property DocumentID() As Integer
        Get
            Return mDocumentID
        End Get
        Set(ByVal value As Integer)
            mDocumentID = value
        End Set
    End Property

    Public Overloads Property TypeText() As String
        Get
            Return mType
        End Get
        Set(ByVal value As String)
            mType = value
        End Set
    End Property

    Public Overloads Property EventText() As String
        Get
            Return mEvent
        End Get
        Set(ByVal value As String)
            mEvent = value
        End Set
    End Property

    Public Overloads Property Year() As String
        Get
            Return mYear
        End Get
        Set(ByVal value As String)
            mYear = value
        End Set
    End Property

    Public Overloads Property Location() As String
        Get
            Return mLocation
        End Get
        Set(ByVal value As String)
            mLocation = value
        End Set
    End Property

    Public Overloads Property SplitOut() As Boolean
        Get
            Return mSplitOut
        End Get
        Set(ByVal value As Boolean)
            mSplitOut = value
        End Set
    End Property
End Class
