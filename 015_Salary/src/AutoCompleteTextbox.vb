' Extends the standard text box with a drop-down of suggestions. Each text change filters
' AutoCompleteList into a working list that a list box is bound to, and that list box sits in a
' panel placed on the parent form just below the box. Arrow and page keys typed in the box move
' the list selection, while Enter, a click or a double click copies the chosen item into the text
' and detaches the panel. Suggestions can appear only once the box is on a form, because
' positioning and showing the panel both go through that form.
Imports System.Windows.Forms

Public Class AutoCompleteTextbox
    Inherits TextBox
    Private listBox As ListBox
    Private oldText As String
    Private panel As Panel

    Public Sub New()
        Me.MinTypedCharacters = 2
        Me.CaseSensitive = False
        Me.AutoCompleteList = New List(Of String)

        ' Create and setup ListBox
        listBox = New ListBox
        listBox.Name = "SuggestionListBox"
        listBox.Font = New System.Drawing.Font("Tahome", 8.25!, System.Drawing.FontStyle.Regular, GraphicsUnit.Point, CType(178, Byte))
        listBox.Visible = True

        ' Create and setup Panel
        panel = New Panel
        panel.Visible = False
        panel.Font = New System.Drawing.Font("Tahome", 8.25!, System.Drawing.FontStyle.Regular, GraphicsUnit.Point, CType(178, Byte))
        panel.AutoSizeMode = AutoSizeMode.GrowAndShrink
        panel.ClientSize = New System.Drawing.Size(1, 1)
        panel.Name = "SuggestionPanel"
        panel.Padding = New Padding(0, 0, 0, 0)
        panel.Margin = New Padding(0, 0, 0, 0)
        panel.BackColor = System.Drawing.Color.Transparent
        panel.ForeColor = System.Drawing.Color.Transparent
        panel.Text = ""
        panel.PerformLayout()
        If Not panel.Controls.Contains(listBox) Then
            panel.Controls.Add(listBox)
        End If
        listBox.Dock = DockStyle.Fill
        listBox.SelectionMode = SelectionMode.One
        AddHandler listBox.KeyDown, AddressOf listBox_KeyDown
        AddHandler listBox.MouseClick, AddressOf listBox_MouseClick
        AddHandler listBox.MouseDoubleClick, AddressOf listBox_MouseDoubleClick

        ' Add a list to listbox to limit content
        Me.CurrentAutoCompleteList = New List(Of String)
        ' Binding to the same list object that UpdateCurrentAutoCompleteList clears and refills
        ' lets the list box follow it. A plain list raises no change events, so UpdateListBoxItems
        ' refreshes the binding by hand.
        listBox.DataSource = Me.CurrentAutoCompleteList
        ' oldText holds the text from before the latest change; OnTextChanged updates it only
        ' after ShowSuggests has run.
        oldText = Me.Text
    End Sub

    Public Property AutoCompleteList As List(Of String)
    Public Property CaseSensitive As Boolean
    Public Property MinTypedCharacters As Integer

    Public Property SelectedIndex() As Integer
        Get
            Return listBox.SelectedIndex
        End Get
        Set(ByVal value As Integer)

            ' With no items, any requested index is replaced by -1, so moving the selection on an
            ' empty list leaves nothing selected.
            If listBox.Items.Count <> 0 Then
                listBox.SelectedIndex = value
            Else
                listBox.SelectedIndex = -1
            End If
        End Set
    End Property

    Private Property CurrentAutoCompleteList As List(Of String)

    Private ReadOnly Property ParentForm() As Form
        Get
            ' Nothing until the box is placed on a form, and while it is Nothing, hiding and list
            ' updates do nothing.
            Return Me.FindForm()
        End Get
    End Property

    Public Sub HideSuggestionListBox()
        If ParentForm IsNot Nothing Then
            Me.panel.Hide()
            If ParentForm.Controls.Contains(Me.panel) Then
                ' The panel is detached, not just hidden; UpdateListBoxItems adds it back the next
                ' time suggestions are built.
                ParentForm.Controls.Remove(Me.panel)
            End If
        End If
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal args As System.Windows.Forms.KeyEventArgs)
        If args.KeyCode = Keys.Up Then
            ' Arrow and page keys are marked handled and kept from the base class even while the
            ' panel is hidden.
            MoveSelectionInListBox(SelectedIndex - 1)
            args.Handled = True
        ElseIf args.KeyCode = Keys.Down Then
            MoveSelectionInListBox(SelectedIndex + 1)
            args.Handled = True
        ElseIf args.KeyCode = Keys.PageUp Then
            MoveSelectionInListBox(SelectedIndex - 10)
            args.Handled = True
        ElseIf args.KeyCode = Keys.PageDown Then
            MoveSelectionInListBox(SelectedIndex + 10)
            args.Handled = True
        ElseIf args.KeyCode = Keys.Enter Or args.KeyCode = Keys.Return Then
            SelectItem()
            args.Handled = True
            ' After the choice is taken, a Tab keystroke is sent so focus moves on to the next
            ' control; Keys.Enter and Keys.Return are the same key value.
            SendKeys.SendWait("{TAB}")
        Else
            MyBase.OnKeyDown(args)
        End If
    End Sub

    Protected Overrides Sub OnLostFocus(e As EventArgs)
        ' When focus has moved into the panel, as when the user clicks the list, the base event is
        ' skipped and the panel stays, so the click can still reach SelectItem.
        If Not Me.panel.ContainsFocus Then
            MyBase.OnLostFocus(e)
            HideSuggestionListBox()
        End If
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal args As System.EventArgs)
        If Not Me.DesignMode Then ShowSuggests()
        MyBase.OnTextChanged(args)
        ' Updated last so that ShowSuggests compares the new text against the previous one.
        oldText = Me.Text
    End Sub

    Private Sub listBox_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SelectItem()
            e.Handled = True
        End If
    End Sub

    Private Sub listBox_MouseClick(sender As Object, e As MouseEventArgs)
        SelectItem()
    End Sub

    Private Sub listBox_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        SelectItem()
    End Sub

    Private Sub MoveSelectionInListBox(ByVal Index As Integer)
        ' Clamps to the list bounds: with 5 items, PageDown from index 3 asks for 13 and lands on
        ' 4, and PageUp asks for -7 and lands on 0.
        If Index <= -1 Then
            SelectedIndex = 0
        ElseIf Index > listBox.Items.Count - 1 Then
            SelectedIndex = listBox.Items.Count - 1
        Else
            SelectedIndex = Index
        End If
    End Sub

    Private Function SelectItem() As Boolean

        ' Copies only when an item is selected and its text is non-empty; the result is True in
        ' every case.
        If ((listBox.Items.Count > 0 AndAlso SelectedIndex > -1) And listBox.Text <> "") Then
            ' Assigning Text re-enters OnTextChanged, which may show the panel again; the hide on
            ' the next line runs after that and removes it.
            Me.Text = listBox.SelectedItem.ToString
            HideSuggestionListBox()
        End If
        Return True
    End Function

    Private Sub ShowSuggests()
        If Me.Text.Length >= Me.MinTypedCharacters Then


            panel.SuspendLayout()

            ' Every branch, whether a character was appended, removed or the text replaced,
            ' rebuilds the whole list from AutoCompleteList.
            If Me.Text.Length > 0 AndAlso Object.Equals(oldText, Text.Substring(0, Me.Text.Length - 1)) Then
                UpdateCurrentAutoCompleteList()
            ElseIf oldText.Length > 0 AndAlso Object.Equals(Me.Text, oldText.Substring(0, oldText.Length - 1)) Then
                UpdateCurrentAutoCompleteList()
            Else
                UpdateCurrentAutoCompleteList()
            End If

            If CurrentAutoCompleteList IsNot Nothing AndAlso CurrentAutoCompleteList.Count > 0 Then
                Me.panel.Show()
                Me.panel.BringToFront()
                ' Focus is returned to the text box so typing continues while the list is shown.
                Me.Focus()
            Else
                Me.HideSuggestionListBox()
            End If

            Me.panel.ResumeLayout(True)
        Else
            Me.HideSuggestionListBox()
        End If
    End Sub

    Private Sub UpdateCurrentAutoCompleteList()
        ' Update the CurrentAutoCompleteList by selecting items that contain the current text.

        Me.CurrentAutoCompleteList.Clear()
        For Each item As String In Me.AutoCompleteList

            If Me.CaseSensitive Then
                If item.IndexOf(Me.Text) > -1 Then
                    Me.CurrentAutoCompleteList.Add(item)
                End If
            Else
                ' Matches a substring anywhere in the item: typed "ALL" matches "Tally" because
                ' "tally".IndexOf("all") is 1.
                If item.ToLower.IndexOf(Me.Text.ToLower) > -1 Then
                    Me.CurrentAutoCompleteList.Add(item)
                End If
            End If

        Next

        If Me.ParentForm IsNot Nothing Then
            UpdateListBoxItems()
        End If
    End Sub

    Private Sub UpdateListBoxItems()
        If ParentForm IsNot Nothing Then


            Me.panel.Width = Me.Width
            ' Stretches from the box's bottom edge to the bottom of the form's client area: client
            ' height 400 and a box at Y 50 with height 20 give a 330-pixel panel at Y 70. Location
            ' is relative to the box's own parent while the panel goes on the form, so the two
            ' line up when the box sits directly on the form.
            Me.panel.Height = ParentForm.ClientSize.Height - Me.Height - Me.Location.Y
            Me.panel.Location = Me.Location + New Size(0, Me.Height)

            If Not ParentForm.Controls.Contains(Me.panel) Then
                ParentForm.Controls.Add(Me.panel)
            End If

            ' Forces the bound list box to re-read the refilled list.
            DirectCast(Me.listBox.BindingContext(Me.CurrentAutoCompleteList), CurrencyManager).Refresh()
        End If
    End Sub

End Class
