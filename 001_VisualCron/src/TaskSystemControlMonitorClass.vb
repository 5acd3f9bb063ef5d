' Holds the requested monitor state, Off unless set; Clone fully duplicates this single enum
' field.
Option Strict On
<System.Serializable()> _
Public Class TaskSystemControlMonitorClass
    Implements ICloneable

    ''' <summary>
    ''' Gets or sets the state.
    ''' </summary>
    Public MonitorState As EnumClass.MonitorStateT = EnumClass.MonitorStateT.Off

    Public Function Clone() As Object Implements System.ICloneable.Clone

        Return MemberwiseClone()

    End Function

End Class
