''' <summary>
''' Trigger list with the same Id and position indexers as Tasks, plus a check for whether a trigger
''' with a given Id is already present.
''' </summary>
<System.Serializable(), System.Xml.Serialization.XmlInclude(GetType(TriggerClass))> Public Class Triggers
    Inherits Generic.List(Of TriggerClass)
    ''' <summary>
    ''' Matching uses =, so the first trigger whose Id equals the key wins, and a later trigger with
    ''' the same Id is never reached.
    ''' </summary>
    Default Public Overloads Property Key(ByVal Id As String) As TriggerClass
        Get
            For n As Integer = 0 To Me.Count - 1
                If Id = Me.Item(n).Id Then
                    Return Item(n)
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As TriggerClass)
            For n As Integer = 0 To Me.Count - 1
                If Id = Me.Item(n).Id Then
                    Item(n) = value
                    Return
                End If
            Next
            ' Setting an unknown Id throws rather than appending, so new triggers have to be added
            ' with Add.
            Throw New NullReferenceException
        End Set
    End Property

    Default Public Overloads Property Key(ByVal Index As Integer) As TriggerClass
        Get
            Return Me.Item(Index)
        End Get
        Set(ByVal value As TriggerClass)
            Me.Item(Index) = value
        End Set
    End Property

    ''' <summary>
    ''' Adds a copy of each trigger, so the copy's triggers are its own.
    ''' </summary>
    Public Function CloneType() As Triggers
        Dim ts As New Triggers
        For Each t As TriggerClass In Me
            ts.Add(t.CloneType)
        Next
        Return ts
    End Function

    Public Function DoTriggerExist(ByVal tc As TriggerClass) As Boolean
        For Each c As TriggerClass In Me
            ' Matches by Id, not by reference, so a separate copy made with CloneType still counts
            ' as existing.
            If c.Id = tc.Id Then
                Return True
            End If
        Next
        Return False
    End Function
End Class
