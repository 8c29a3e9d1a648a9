Module ControlPicture
    ''' <summary>
    ''' Paints a control into g at the given place, then each visible child over it, as WM_PRINT with
    ''' PRF_CHILDREN does; DrawToBitmap alone paints the control without its children under Mono.
    ''' </summary>
    Public Sub DrawControl(ByVal ctl As Control, ByVal g As Graphics, ByVal at As Point)
        Using own As New Bitmap(ctl.Width, ctl.Height)
            ctl.DrawToBitmap(own, New Rectangle(0, 0, ctl.Width, ctl.Height))
            g.DrawImage(own, at)
        End Using
        ' The first child is the topmost one, so it is painted last.
        For i = ctl.Controls.Count - 1 To 0 Step -1
            Dim child As Control = ctl.Controls(i)
            If child.Visible Then DrawControl(child, g, New Point(at.X + child.Left, at.Y + child.Top))
        Next
    End Sub
End Module
