''' <summary>
''' Closes each message box as it appears and keeps its text, so that a test can go on past MsgBox.
''' </summary>
Friend Class MessageCatcher
    Implements IDisposable

    Private WithEvents Ticker As New Timer With {.Interval = 20}
    Public ReadOnly Messages As New List(Of String)

    Public Sub New()
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each shown As Form In Application.OpenForms.Cast(Of Form).ToList()
            If shown.Modal Then
                Messages.Add(String.Join("|", From field In shown.GetType().GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                              Where field.FieldType Is GetType(String) Select CStr(field.GetValue(shown))))
                shown.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
