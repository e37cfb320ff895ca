Imports System.Reflection
Imports System.Windows.Forms
Imports calendar
Imports Xunit

Public Class MyLabelHoliday2Tests
    <Fact>
    Public Sub HubSeesEachLabelsEventsAndNumber()
        Dim seen As New List(Of String)
        Dim hub As New MyLabelHoliday2 With {.LbNo = 9}
        ' The lambdas read hub.LbNo when each event fires, so the recorded number shows which
        ' label last set the hub's number.
        AddHandler hub.MyEventMouseClick, Sub() seen.Add("click " & hub.LbNo)
        AddHandler hub.MyEventMouseMove, Sub() seen.Add("move " & hub.LbNo)
        ' The assertion expects hub.LbNo to read 2 when this label's events reach the hub's
        ' handlers.
        Dim day As New MyLabelHoliday2 With {.LbNo = 2, .LbPtr = hub}
        Raise(hub, "OnMouseClick")
        Raise(day, "OnMouseMove")
        Raise(day, "OnMouseClick")
        Assert.Equal({"click 9", "move 2", "click 2"}, seen)
    End Sub

    Private Sub Raise(label As Control, name As String)
        ' Reflection calls the protected Control handler to simulate a left-button click at (5,5)
        ' without a form or real input.
        GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(label, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub
End Class
