' Holds the content of one email notification: subject, body, sender name and address, recipients,
' and a list of AttachmentClass entries. Every string starts as Nothing.
Imports System.Collections.Generic

<Serializable()> _
Public Class EmailNotificationClass

    Private strSubject As String
    Private strBody As String
    Private strFromName As String
    Private strFromEmail As String
    ''' <summary>
    ''' All recipients sit in one string, and nothing here splits or checks the addresses.
    ''' </summary>
    Private strToEmails As String
    ''' <summary>
    ''' This public field is created with the object, so Attachments.Add works at once. It becomes
    ''' Nothing only if a caller assigns Nothing to it.
    ''' </summary>
    Public Attachments As New List(Of AttachmentClass)

#Region "Properties"
    Public Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal Value As String)
            strSubject = Value
        End Set
    End Property
    Public Property Body() As String
        Get
            Return strBody
        End Get
        Set(ByVal Value As String)
            strBody = Value
        End Set
    End Property
    Public Property FromName() As String
        Get
            Return strFromName
        End Get
        Set(ByVal Value As String)
            strFromName = Value
        End Set
    End Property
    Public Property FromEmail() As String
        Get
            Return strFromEmail
        End Get
        Set(ByVal Value As String)
            strFromEmail = Value
        End Set
    End Property
    Public Property ToEmails() As String
        Get
            Return strToEmails
        End Get
        Set(ByVal Value As String)
            strToEmails = Value
        End Set
    End Property
#End Region

End Class
