''' <summary>
''' Task list that can be indexed by task Id or by position; CloneType builds a new list from each
''' task's own copy.
''' </summary>
<System.Serializable(), System.Xml.Serialization.XmlInclude(GetType(TaskClass))> Public Class Tasks
    Inherits Generic.List(Of TaskClass)

    ''' <summary>
    ''' Scans in order and returns the first task with a matching Id. Reading a missing Id gives
    ''' Nothing, but writing to one throws instead of adding.
    ''' </summary>
    Default Public Overloads Property Key(ByVal Id As String) As TaskClass
        Get
            For n As Integer = 0 To Me.Count - 1
                If Id = Me.Item(n).Id Then
                    Return Item(n)
                End If
            Next
            Return Nothing
        End Get
        Set(ByVal value As TaskClass)
            For n As Integer = 0 To Me.Count - 1
                If Id = Me.Item(n).Id Then
                    Item(n) = value
                    Return
                End If
            Next
            ' Reached only when no task has the given Id, and the list is left unchanged.
            Throw New NullReferenceException
        End Set
    End Property

    Default Public Overloads Property Key(ByVal Index As Integer) As TaskClass
        Get
            Return Me.Item(Index)
        End Get
        Set(ByVal value As TaskClass)
            Me.Item(Index) = value
        End Set
    End Property

    Public Function CloneType() As Tasks
        Dim ts As New Tasks
        For Each t As TaskClass In Me
            ts.Add(t.CloneType)
        Next
        Return ts
    End Function
End Class
