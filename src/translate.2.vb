Partial Public Class translate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each time the timer is enabled, this runs once and then switches the timer off, so the timer
    ''' acts as a one-shot delay. Windows Forms timers tick on the UI thread, so this handler can
    ''' touch form state directly.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' When glob.ff is Nothing the call is skipped and only the timer is stopped. If Unfreeze
        ' raises an exception, the next line is not reached and the timer stays enabled.
        If Not IsNothing(glob.ff) Then glob.ff.Unfreeze(False)
        ' Setting Enabled to False here stops any further ticks. Setting it back to True elsewhere
        ' starts the full interval again rather than resuming a partial one.
        Timer1.Enabled = False
    End Sub

End Class
