Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Drives Form1 as its user does: clicks a button and answers each modal message box that the
''' click shows, returning the texts of those boxes in order.
''' </summary>
Friend Module Dialogs
    Function Click(ByVal form As VisualCron2to4.Form1, ByVal buttonName As String) As List(Of String)
        Dim button As Button = GetType(VisualCron2to4.Form1).GetProperty(buttonName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
        Dim texts As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
                    ' Mono's message box form keeps its text in this field.
                    Dim text As FieldInfo = box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing AndAlso answered.Add(box) Then
                        texts.Add(text.GetValue(box))
                        box.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            button.PerformClick()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function
End Module
