''' <summary>
''' Gathers build-wide constants for update checks and for which external formats may be linked, and
''' declares a read-only contract for a parsed node.
''' </summary>
Module UpdateSettings
    Friend Const RELEASE_IS_BETA As Boolean = False
    Friend Const UPDATE_SERVER_PATH As String = "http://updates.example/updates3"
    ''' <summary>
    ''' Public key kept in the XML RSAKeyValue form that .NET RSA classes load with FromXmlString.
    ''' </summary>
    Friend Const PUB_KEY_TOKEN As String = "<RSAKeyValue><Modulus>PUBLIC_KEY_MODULUS_PLACEHOLDER</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"
    Friend Const CONFIG_FILE_NAME As String = "\CLOOZ Config.xml"
    ''' <summary>
    ''' Unlike its neighbours this is a field, not a constant, so its value is assigned at run time.
    ''' </summary>
    Friend CLOOZ_APPLICATION_ID As Guid
    Friend Const CLOOZ_IS_LINKABLE As Boolean = True
    Friend Const GEDCOM_IS_LINKABLE As Boolean = True
    Friend Const LEGACY_IS_LINKABLE As Boolean = True
    Friend Const FTM_IS_LINKABLE As Boolean = True
    Friend Const TMG_IS_LINKABLE As Boolean = True
    Friend Const ROOTSMAGIC_IS_LINKABLE As Boolean = True
    Friend Const FAM_HIST_IS_LINKABLE As Boolean = True
	Friend Const AQUEST_IS_LINKABLE As Boolean = False
End Module

''' <summary>
''' Exposes name, value, source line number and XML node kind, all read-only.
''' </summary>
Public Interface IGedcomNode
    ReadOnly Property Name() As String
    ReadOnly Property Value() As String
    ReadOnly Property LineNumber() As Integer
    ReadOnly Property NodeType() As Xml.XmlNodeType
End Interface
