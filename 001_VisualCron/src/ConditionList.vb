''' <summary>
''' Holds conditions in order; Clone returns a new list made of each condition's own CloneType copy
''' rather than shared references.
''' </summary>
<System.Serializable()> _
Public Class ConditionList
    Inherits Generic.List(Of ConditionClass)
    Implements ICloneable

    Public Function CloneType() As ConditionList
        Dim conds As New ConditionList
        For Each c As ConditionClass In Me
            conds.Add(c.CloneType)
        Next
        Return conds
    End Function

    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.CloneType
    End Function
End Class
