' Turns mouse clicks and moves into argument-free events raised by LbPtr after it copies in LbNo,
' where handlers read it.
Imports System.Windows.Forms

Public Partial Class MyLabelHoliday2
    Inherits Label

    Event MyEventMouseClick()
    Event MyEventMouseMove()
    ''' <summary>
    ''' Pointing this at another label makes that label raise the events with this label's LbNo.
    ''' </summary>
    Public LbPtr As MyLabelHoliday2 = Me
    Public LbNo As Long

    Public Sub RaiseMyEventMouseClick(ByVal No As Long)
        LbNo = No
        RaiseEvent MyEventMouseClick()
    End Sub

    Public Sub RaiseMyEventMouseMove(ByVal No As Long)
        LbNo = No
        RaiseEvent MyEventMouseMove()
    End Sub

    Private Sub MyLabel_MouseClick() Handles Me.MouseClick
        LbPtr.RaiseMyEventMouseClick(LbNo)
    End Sub

    Private Sub MyLabel_MouseMove() Handles Me.MouseMove
        LbPtr.RaiseMyEventMouseMove(LbNo)
    End Sub

End Class
