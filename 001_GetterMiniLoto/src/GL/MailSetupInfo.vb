' Holds the mail-sending settings (sender and recipient addresses, account, password, SMTP host,
' port, two flags and a timeout) as a plain property bag that XmlSerializer reads and writes. The
' class maps to an XML element named mailsetup, and each property maps to a numbered element,
' setup1 to setup9. Those element names, not the property names, are what a saved file contains,
' so renaming one makes older files lose that value on load. Dispose does nothing, so a Using
' block around an instance releases nothing.
Imports System
Imports Microsoft.VisualBasic
Imports System.Xml.Serialization

Namespace GL
''' <summary>
''' XmlSerializer needs a public parameterless constructor, which the implicit default constructor
''' supplies here.
''' </summary>
<XmlTypeAttribute("mailsetup")> _
Public Class MailSetupInfo
    Implements IDisposable

    ''' <summary>
    ''' Strings start empty rather than Nothing, so a file that lacks one of the setup elements
    ''' leaves that property as an empty string after deserialization.
    ''' </summary>
    Private mvarFromAddress As String = ""
    Private mvarToAddress As String = ""
    Private mvarAccount As String = ""
    Private mvarPassword As String = ""
    Private mvarSmtp As String = ""
    ''' <summary>
    ''' Port and timeout start at -1 and keep that value when their element is absent from the file.
    ''' </summary>
    Private mvarPort As Int32 = -1
    Private mvarCredential As Boolean
    Private mvarSavePassword As Boolean
    Private mvarTimeout As Int32 = -1


    ''' <summary>
    ''' 開放処理
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' 　作成　2008/09/07
    ''' </history>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    ''' <summary>From Address</summary>
    <XmlElementAttribute("setup1")> _
    Public Property FromAddress() As String
        Get
            Return mvarFromAddress
        End Get
        Set(ByVal value As String)
            mvarFromAddress = value
        End Set
    End Property


    ''' <summary>To Address</summary>
    <XmlElementAttribute("setup2")> _
    Public Property ToAddress() As String
        Get
            Return mvarToAddress
        End Get
        Set(ByVal value As String)
            mvarToAddress = value
        End Set
    End Property


    ''' <summary>Account</summary>
    <XmlElementAttribute("setup3")> _
    Public Property Account() As String
        Get
            Return mvarAccount
        End Get
        Set(ByVal value As String)
            mvarAccount = value
        End Set
    End Property


    ''' <summary>Password</summary>
    <XmlElementAttribute("setup4")> _
    Public Property Password() As String
        Get
            Return mvarPassword
        End Get
        Set(ByVal value As String)
            mvarPassword = value
        End Set
    End Property


    ''' <summary>Smtp</summary>
    <XmlElementAttribute("setup5")> _
    Public Property Smtp() As String
        Get
            Return mvarSmtp
        End Get
        Set(ByVal value As String)
            mvarSmtp = value
        End Set
    End Property


    ''' <summary>Port</summary>
    <XmlElementAttribute("setup6")> _
    Public Property Port() As Int32
        Get
            Return mvarPort
        End Get
        Set(ByVal value As Int32)
            mvarPort = value
        End Set
    End Property


    ''' <summary>Credential</summary>
    <XmlElementAttribute("setup7")> _
    Public Property Credential() As Boolean
        Get
            Return mvarCredential
        End Get
        Set(ByVal value As Boolean)
            mvarCredential = value
        End Set
    End Property


    ''' <summary>SavePassword</summary>
    <XmlElementAttribute("setup8")> _
    Public Property SavePassword() As Boolean
        Get
            Return mvarSavePassword
        End Get
        Set(ByVal value As Boolean)
            mvarSavePassword = value
        End Set
    End Property


    ''' <summary>Timeout</summary>
    <XmlElementAttribute("setup9")> _
    Public Property Timeout() As Int32
        Get
            Return mvarTimeout
        End Get
        Set(ByVal value As Int32)
            mvarTimeout = value
        End Set
    End Property


End Class
End Namespace
