Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the message boxes that the program shows while a test runs, in the order given (OK
''' when no answer is left), and keeps their texts. Optionally acts on each timer tick as well.
''' </summary>
Friend Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Public OnTick As Action
    Private ReadOnly Answers As Queue(Of DialogResult)
    Private WithEvents Timer1 As New Timer With {.Interval = 100}

    Public Sub New(ParamArray answers() As DialogResult)
        Me.Answers = New Queue(Of DialogResult)(answers)
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If objForm.GetType.Name = "MessageBoxForm" AndAlso objForm.DialogResult = DialogResult.None Then
                Texts.Add(CStr(objForm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objForm)))
                objForm.DialogResult = If(Answers.Count > 0, Answers.Dequeue, DialogResult.OK)
            End If
        Next
        If OnTick IsNot Nothing Then OnTick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer1.Dispose()
    End Sub
End Class
