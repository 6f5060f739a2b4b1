' Shows a list of error messages with an optional data grid below it, and slides the list sideways
' with a horizontal scroll bar. The MoreData button flips between two captions, and the resize
' handler reads that caption to choose between a full-height list or a list and grid that share
' the height. The grid is bound once, on activation or Details, and the InitFgrid flag records
' this. Both dismissing and closing clear the grid, the error store, the list and the flag, so the
' next showing binds again.
Imports System.Windows.Forms
Imports JMPUB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Friend Class Errdlg
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True once InitializeFgrid has run; reset on dismiss or close so the grid is rebuilt next
    ''' time.
    ''' </summary>
    Private InitFgrid As Boolean

    Private Sub cmdClearErrLog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClearErrLog.Click
        lstErrors.Items.Clear()
    End Sub

    ''' <summary>
    ''' Does the same cleanup as FormClosed, then closes the form.
    ''' </summary>
    Private Sub cmdError_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdError.Click

        If InitFgrid Then
            Errgrid.Clear()
            MoreData.Enabled = False
            MoreData.Text = "اطلاعات"
        End If
        ClearErrors()
        lstErrors.Items.Clear()
        InitFgrid = False
        Me.Close()
        Dim ua As Short
    End Sub

    Private Sub Details_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Details.Click
        ' The counter is raised before PopAllErrors receives it, and Details stays enabled
        ' whenever the new count is positive.
        MoreErrors = MoreErrors + 1
        PopAllErrors((MoreErrors))
        If MoreErrors > 0 Then
            Details.Enabled = True
        Else
            Details.Enabled = False
        End If
        If Not InitFgrid Then Call InitializeFgrid()
        Me.Show()
    End Sub
    Private Sub ErrScroll_Change(ByVal newScrollValue As Integer)
        ' Example: Maximum 49 with LargeChange 10 gives base 40; value 40 sets Left to 0, and
        ' value 0 sets Left to -4000 twips, bringing the list's right end into view.
        lstErrors.Left = VB6.TwipsToPixelsX(100 * (newScrollValue - (ErrScroll.Maximum - ErrScroll.LargeChange + 1)))
    End Sub
    Private Sub Errdlg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If MoreErrors > 0 Then
            Details.Enabled = True
        Else
            Details.Enabled = False
        End If
        If Not InitFgrid Then Call InitializeFgrid()
    End Sub

    Private Sub Errdlg_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Example: a 6000-twip client with the first caption gives a 5200-twip list; with the
        ' other caption, 3000 - 800 = 2200.
        lstErrors.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) / VB.IIf(Trim(MoreData.Text) = "اطلاعات", 1, 2) - 800)
        ErrScroll.Top = lstErrors.Height
        cmdError.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ErrScroll.Top) + VB6.PixelsToTwipsY(ErrScroll.Height))
        cmdClearErrLog.Top = cmdError.Top
        MoreData.Top = cmdError.Top
        Details.Top = cmdError.Top
        ErrScroll.Width = Me.ClientRectangle.Width
        ' Example: a 12000-twip list in an 8000-twip client gives 4000 / 100 = 40 steps plus
        ' LargeChange - 1, because a ScrollBar's highest reachable value is Maximum - LargeChange
        ' + 1.
        ErrScroll.Maximum = (VB6.PixelsToTwipsX(lstErrors.Width) - VB6.PixelsToTwipsX(Me.ClientRectangle.Width)) / 100 + ErrScroll.LargeChange - 1
        ' Starts at the highest reachable value, where Left is 0.
        ErrScroll.Value = ErrScroll.Maximum - ErrScroll.LargeChange + 1
        If Trim(MoreData.Text) = "اطلاعات" Then
            Errgrid.Visible = False
        Else
            Errgrid.Visible = True
            Errgrid.Height = VB6.TwipsToPixelsY(VB.IIf(Trim(MoreData.Text) = "اطلاعات", 0, VB6.PixelsToTwipsY(Me.ClientRectangle.Height) / 2 - 800))
            Errgrid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdError.Top) + VB6.PixelsToTwipsY(cmdError.Height))
            Errgrid.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.ClientRectangle.Width) - 100)
        End If
    End Sub

    Private Sub Errdlg_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If InitFgrid Then
            Errgrid.Clear()
            MoreData.Enabled = False
            MoreData.Text = "اطلاعات"
        End If
        ClearErrors()
        lstErrors.Items.Clear()
        InitFgrid = False
        Dim ua As Short
    End Sub
    Private Sub MoreData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MoreData.Click
        Call CheckDataBotton()
        ' Layout depends on the caption, so it is recomputed after the toggle.
        Call Errdlg_Resize(Me, New System.EventArgs())
    End Sub

    Private Sub InitializeFgrid()
        ' With no Varray the toggle stays disabled, so the grid can never be shown.
        If Not IsNothing(Varray) Then
            ' The heading row goes in at index 0 before the data source is set.
            Errgrid.AddItem(ErrDataFNames, 0) 'Add strings for column headings.
            Errgrid.DataSource = Varray

            Varray.Close()
            MoreData.Enabled = True
        Else
            MoreData.Enabled = False
        End If
        ' Starting on the first caption keeps the grid hidden until the user toggles.
        MoreData.Text = "اطلاعات"
        InitFgrid = True
    End Sub
    Private Sub CheckDataBotton()
        ' Only the two known captions swap; any other text is left unchanged.
        If Trim(MoreData.Text) = "اطلاعات" Then
            MoreData.Text = "بدون اطلاعات"
        Else
            If Trim(MoreData.Text) = "بدون اطلاعات" Then
                MoreData.Text = "اطلاعات"
            End If
        End If

    End Sub

    Private Sub ErrScroll_Scroll(ByVal sender As System.Object, ByVal EventArgs As System.Windows.Forms.ScrollEventArgs) Handles ErrScroll.Scroll
        ' Only EndScroll moves the list, so it jumps when the scroll box is released instead of
        ' following the drag.
        Select Case EventArgs.Type 'This scroll bar's Value property can be used to determine the location of the scroll box button 
            Case ScrollEventType.EndScroll ' at all times. User presses scroll bar:
                Call ErrScroll_Change(EventArgs.NewValue)
        End Select
    End Sub
End Class
