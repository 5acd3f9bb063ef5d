' Holds the title, text, icon and button set for a message box. It uses the Windows Forms
' MessageBoxIcon and MessageBoxButtons enums, so the values already have the types MessageBox.Show
' takes.
Imports System.Windows.Forms

<Serializable()> _
Public Class MessageBoxClass

    Private strTitle As String
    Private strMessage As String
    ''' <summary>
    ''' When unset, the icon is MessageBoxIcon.None and the buttons are MessageBoxButtons.OK, both
    ''' the zero value of their enum.
    ''' </summary>
    Private objIcon As MessageBoxIcon
    Private objButtons As MessageBoxButtons

#Region "Properties"

    Public Property Title() As String
        Get
            Return strTitle
        End Get
        Set(ByVal Value As String)
            strTitle = Value
        End Set
    End Property
    Public Property Message() As String
        Get
            Return strMessage
        End Get
        Set(ByVal Value As String)
            strMessage = Value
        End Set
    End Property
    Public Property Icon() As MessageBoxIcon
        Get
            Return objIcon
        End Get
        Set(ByVal Value As MessageBoxIcon)
            objIcon = Value
        End Set
    End Property
    Public Property Buttons() As MessageBoxButtons
        Get
            Return objButtons
        End Get
        Set(ByVal Value As MessageBoxButtons)
            objButtons = Value
        End Set
    End Property
#End Region

End Class
