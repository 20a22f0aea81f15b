' Defines the record kinds and event-tree node kinds that MTreeLogic uses as integer-backed enums.
Option Strict Off
Option Explicit On
Imports Janus.Windows.GridEX

Partial Friend Module MTreeLogic

    ''' <summary>
    ''' Values are implicit and follow declaration order, from Root = 0 to SourceResearch = 11.
    ''' Inserting a member shifts every value after it.
    ''' </summary>
    Enum eTypeRecord
        'matches Root and Repos tags
        Root
        Person
        Business
        Repository
        Source
        Document
        Image
        Research
        PeopleBusiness
        DocImageResearch
        SourceResearch
    End Enum

    ''' <summary>
    ''' Every member has an explicit value, from 0 to 18, so reordering the members leaves their
    ''' numbers unchanged.
    ''' </summary>
    Enum eEventTreeType
        Document = 0
        Events = 1
        EventInfo = 2  '&Primary Info'
        EventCause = 3  '&Cause'
        EventPersons = 4  '&Persons'
        EventPersonInfo = 5    'Person "<name>, Spouse"'
        EventMedia = 6    '&Media'
        People = 7   '&People'
        PersonInfo = 8
        MediaInfo = 9  '<NoMediaTitle> 
        LocationParts = 10
        SourceDetail = 11
        SourceMedia = 12
        SourceComment = 13
        SourceFilingRef = 14
        Source = 15
        Repository = 16
        ReposMedia = 17
        PhotoImage = 18
    End Enum
End Module
