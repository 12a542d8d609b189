' Answers the program's modal message boxes from a WinForms timer and keeps their texts.
Imports System.Reflection

Public Class MessageBoxes
    Implements IDisposable
    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private WithEvents timer As New Timer With {.Interval = 30}

    ' Each box takes the next answer given; OK when none is left.
    Public Sub New(ByVal ParamArray answer() As DialogResult)
        For Each a As DialogResult In answer
            answers.Enqueue(a)
        Next
        timer.Start()
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Texts.Add(CStr(field.GetValue(f)))
                f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
                Exit For
            End If
        Next
    End Sub

    Public ReadOnly Property All() As String
        Get
            Return String.Join(" | ", Texts)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
    End Sub
End Class
