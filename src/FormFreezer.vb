''' <summary>
''' Covers a form's client area with a screenshot on outerwin, so the form can change underneath
''' without visible redrawing. Freeze and prepFreeze share one nesting counter, and only the call
''' that raises it to 1 captures and places the image. prepFreeze adds the picture hidden until
''' showpic reveals it, while Freeze shows it at once. Unfreeze lowers the count, and the picture is
''' removed and disposed when it reaches zero.
''' </summary>
Public Class FormFreezer
    Implements IDisposable

    Dim TargetForm As Form
    Dim PictureBox As PictureBox
    ''' <summary>
    ''' Nesting depth of freeze requests; IsFrozen reports whether it is above zero.
    ''' </summary>
    Dim FreezeCount As Integer = 0

    ''' <summary>
    ''' Either path counts as one freeze, so a single Unfreeze or Dispose releases it.
    ''' </summary>
    Public Sub New(ByVal form As Form, Optional ByVal freezeIt As Boolean = False)
        Me.TargetForm = form

        If freezeIt Then
            Freeze()
        Else
            prepFreeze()
        End If
    End Sub

    Public Sub prepFreeze()
        FreezeCount += 1

        ' Nested calls only count; two calls leave the count at 2 and keep the first snapshot.
        If FreezeCount > 1 Then Return

        PictureBox = New PictureBox()
        PictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        Dim formGraphics As Graphics

        'Take a screenshot of the form
        formGraphics = Me.TargetForm.CreateGraphics()
        Dim clientRect As Rectangle = Me.TargetForm.ClientRectangle
        PictureBox.Image = New Bitmap(clientRect.Width, clientRect.Height, formGraphics)
        formGraphics.Dispose()

        Dim screenGraphics As Graphics = Graphics.FromImage(PictureBox.Image)
        ' Copies whatever is on screen at the client area's screen position, so any window
        ' overlapping the form is captured too.
        screenGraphics.CopyFromScreen(Me.TargetForm.PointToScreen(New Point(clientRect.Left, clientRect.Top)), New Point(0, 0), New Size(clientRect.Width, clientRect.Height))
        screenGraphics.Dispose()

        If Me.TargetForm.Name = "outerwin" Then
            'Add the PictureBox to the main form and position it
            outerwin.Controls.Add(PictureBox)
            PictureBox.Left = 0
            PictureBox.Top = 0
            PictureBox.Visible = False
        Else
            'Add the PictureBox to the main form and position it
            outerwin.Controls.Add(PictureBox)
            ' For a form other than outerwin, the picture sits at that form's Left plus 2 and just
            ' below outerwin's menu strip.
            PictureBox.Left = Me.TargetForm.Left + 2
            PictureBox.Top = outerwin.MenuStrip1.Height + 2
            PictureBox.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' PictureBox is set only between the first freeze call and the final Unfreeze.
    ''' </summary>
    Public Sub showpic()
        PictureBox.BringToFront()
        PictureBox.Visible = True
    End Sub

    Public Sub Freeze()
        FreezeCount += 1

        If FreezeCount > 1 Then Return

        PictureBox = New PictureBox()
        PictureBox.SizeMode = PictureBoxSizeMode.AutoSize
        Dim formGraphics As Graphics

        'Take a screenshot of the form
        formGraphics = Me.TargetForm.CreateGraphics()
        Dim clientRect As Rectangle = Me.TargetForm.ClientRectangle
        PictureBox.Image = New Bitmap(clientRect.Width, clientRect.Height, formGraphics)
        formGraphics.Dispose()

        Dim screenGraphics As Graphics = Graphics.FromImage(PictureBox.Image)
        screenGraphics.CopyFromScreen(Me.TargetForm.PointToScreen(New Point(clientRect.Left, clientRect.Top)), New Point(0, 0), New Size(clientRect.Width, clientRect.Height))
        screenGraphics.Dispose()

        If Me.TargetForm.Name = "outerwin" Then
            'Add the PictureBox to the main form and position it
            outerwin.Controls.Add(PictureBox)
            PictureBox.Left = 0
            PictureBox.Top = 0
            PictureBox.BringToFront()
        Else
            'Add the PictureBox to the main form and position it
            outerwin.Controls.Add(PictureBox)
            PictureBox.Left = Me.TargetForm.Left + 2
            PictureBox.Top = outerwin.MenuStrip1.Height + 2
            PictureBox.BringToFront()
        End If

    End Sub

    Public Sub Unfreeze(Optional ByVal force As Boolean = False)
        If FreezeCount = 0 Then Return
        FreezeCount -= 1
        If force Then FreezeCount = 0
        ' With a count of 2, one plain Unfreeze leaves 1 and returns, while Unfreeze(True) goes
        ' straight to 0.
        If FreezeCount > 0 Then Return

        ' Removal errors are ignored so that image and control disposal still happen.
        On Error Resume Next
        outerwin.Controls.Remove(PictureBox)
        On Error GoTo 0
        PictureBox.Image.Dispose()
        PictureBox.Dispose()
        PictureBox = Nothing

    End Sub

    Public ReadOnly Property IsFrozen() As Boolean
        Get
            Return FreezeCount > 0
        End Get
    End Property

    Public Overridable Sub Dispose() Implements System.IDisposable.Dispose
        Unfreeze(True)
    End Sub

End Class
