Imports System.Reflection

''' <summary>
''' Answers the message boxes that open while it is the newest one in use, in order, with the
''' given results (OK once they run out), and keeps their texts. A WinForms timer ticks inside the
''' message box's own loop, finds Mono's MessageBoxForm among the open forms and sets its
''' DialogResult.
''' </summary>
Public Class Dialogen
    Implements IDisposable

    Private Shared moActief As Dialogen

    Public ReadOnly Teksten As New List(Of String)
    Private ReadOnly maAntwoorden As DialogResult()
    Private ReadOnly moVorige As Dialogen
    Private WithEvents moTimer As New Timer With {.Interval = 20}

    Public Sub New(ByVal ParamArray aAntwoorden() As DialogResult)
        maAntwoorden = aAntwoorden
        moVorige = moActief
        moActief = Me
        moTimer.Start()
    End Sub

    Private Sub moTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles moTimer.Tick
        If moActief IsNot Me Then Exit Sub
        For Each oForm As Form In Application.OpenForms
            If oForm.GetType().Name = "MessageBoxForm" AndAlso oForm.Visible Then
                Dim oVeld As FieldInfo = oForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                Teksten.Add(oForm.Text & ": " & CStr(oVeld.GetValue(oForm)))
                oForm.DialogResult = If(Teksten.Count <= maAntwoorden.Length, maAntwoorden(Teksten.Count - 1), DialogResult.OK)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' All texts, one per line, for a single Assert.Contains.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Join(vbLf, Teksten)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        moTimer.Dispose()
        moActief = moVorige
    End Sub

End Class
