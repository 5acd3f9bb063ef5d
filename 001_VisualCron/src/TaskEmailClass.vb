' Holds the settings of an e-mail task: sender fields, subject, text and HTML bodies, priority,
' receipt flags, where recipients come from and a list of attachments. The three enums give the
' choices for priority, recipient source and the separator between recipients. Clone copies every
' field and gives the copy its own Attachments list, but the AttachmentClass objects in that list
' are the same instances as in the original.
Imports System.Xml.Serialization

<Serializable()> _
Public Class TaskEmailClass
    Implements ICloneable

#Region "Declarations"
    ''' <summary>
    ''' Sender, subject and body strings start as empty strings, but RecipientFile and
    ''' RecipientString start as Nothing, so code that reads those two must allow for Nothing.
    ''' </summary>
    Private strConnection As String = ""
    Private strSubject As String = ""
    Private strFromEmail As String = ""
    Private strReplyToEmail As String = ""
    Private strFromName As String = ""
    ''' <summary>
    ''' Text starts on and HTML off. The class does not keep the two flags consistent, so both or
    ''' neither may be set.
    ''' </summary>
    Private bolSendText As Boolean = True
    Private bolSendHTML As Boolean = False
    Private typEmailPriority As EmailPriorityT = EmailPriorityT.Normal
    Private bolRequestDeliveryReceipt As Boolean
    Private bolRequestReadReceipt As Boolean
    Private strTextToSend As String = ""
    Private strHTMLToSend As String = ""
    Private strRecipientFile As String
    Private strRecipientString As String

    'Helper items
    Public RecipientSeparator As RecipientSeparatorT = RecipientSeparatorT.Semicolon
    ''' <summary>
    ''' Like RecipientSeparator, these are public fields rather than properties. The recipient
    ''' source starts as Manual and the separator as Semicolon.
    ''' </summary>
    Public RecipientSource As RecipientSourceT = RecipientSourceT.Manual
    Public Attachments As New List(Of AttachmentClass)
#End Region

    ''' <summary>
    ''' The members take implicit values by position: Low = 0, Normal = 1 and High = 2. Inserting a
    ''' member in the middle would shift the numbers of the members after it, which matters wherever
    ''' the value is kept as an integer.
    ''' </summary>
    Public Enum EmailPriorityT As Integer
        Low
        Normal
        High
    End Enum

    ''' <summary>
    ''' The values follow position: File = 0, Manual = 1 and List = 2.
    ''' </summary>
    Public Enum RecipientSourceT As Integer
        File
        Manual
        List
    End Enum

    ''' <summary>
    ''' The values follow position: Semicolon = 0, Comma = 1 and Newline = 2.
    ''' </summary>
    Public Enum RecipientSeparatorT As Integer
        Semicolon
        Comma
        Newline
    End Enum

#Region "Properties"
    Public Property Subject() As String
        Get
            Return strSubject
        End Get
        Set(ByVal Value As String)
            strSubject = Value
        End Set
    End Property

    Public Property Connection() As String
        Get
            Return strConnection
        End Get
        Set(ByVal Value As String)
            strConnection = Value
        End Set
    End Property

    Public Property ReplyToEmail() As String
        Get
            Return strReplyToEmail
        End Get
        Set(ByVal Value As String)
            strReplyToEmail = Value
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

    Public Property FromName() As String
        Get
            Return strFromName
        End Get
        Set(ByVal Value As String)
            strFromName = Value
        End Set
    End Property

    Public Property SendText() As Boolean
        Get
            Return bolSendText
        End Get
        Set(ByVal Value As Boolean)
            bolSendText = Value
        End Set
    End Property

    Public Property SendHTML() As Boolean
        Get
            Return bolSendHTML
        End Get
        Set(ByVal Value As Boolean)
            bolSendHTML = Value
        End Set
    End Property

    Public Property EmailPriority() As EmailPriorityT
        Get
            Return typEmailPriority
        End Get
        Set(ByVal Value As EmailPriorityT)
            typEmailPriority = Value
        End Set
    End Property

    Public Property RequestDeliveryReceipt() As Boolean
        Get
            Return bolRequestDeliveryReceipt
        End Get
        Set(ByVal Value As Boolean)
            bolRequestDeliveryReceipt = Value
        End Set
    End Property

    Public Property RequestReadReceipt() As Boolean
        Get
            Return bolRequestReadReceipt
        End Get
        Set(ByVal Value As Boolean)
            bolRequestReadReceipt = Value
        End Set
    End Property

    Public Property TextToSend() As String
        Get
            Return strTextToSend
        End Get
        Set(ByVal Value As String)
            strTextToSend = Value
        End Set
    End Property

    Public Property HTMLToSend() As String
        Get
            Return strHTMLToSend
        End Get
        Set(ByVal Value As String)
            strHTMLToSend = Value
        End Set
    End Property

    Public Property RecipientFile() As String
        Get
            Return strRecipientFile
        End Get
        Set(ByVal Value As String)
            strRecipientFile = Value
        End Set
    End Property

    Public Property RecipientString() As String
        Get
            Return strRecipientString
        End Get
        Set(ByVal Value As String)
            strRecipientString = Value
        End Set
    End Property
#End Region

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim Lv_Clone As TaskEmailClass = CType(Me.MemberwiseClone, TaskEmailClass)
        ' The List constructor copies the references. Adding or removing attachments on the copy
        ' leaves the original's list alone, but a change to an AttachmentClass object shows
        ' through both.
        Lv_Clone.Attachments = New List(Of AttachmentClass)(Me.Attachments)
        Return Lv_Clone
    End Function
End Class
