''' <summary>
''' A multi-purpose pick list whose behaviour depends on ListType and on the SelectionMode, both of
''' which the caller sets before showing the form; the caller also fills the items. Load colours and
''' titles the list. A click in single mode, or Enter in multi mode, closes the form. FormClosing
''' then turns the selection into entries in Teacher_Console.ListBox_Spare, into text in
''' Start.Label_Test, or into deleted .ope files. FormClosed afterwards resets the list to
''' single-selection defaults for the next use. MouseMove and MouseUp share Selected and ItemBelow
''' so that a click can clear an item that was already selected.
''' </summary>
Public Class UserSelectList
    ''' <summary>
    ''' Read by Load for the colour, by Click to pick which form opens the item, by FormClosing to
    ''' pick what the selection does, and by KeyDown for Ctrl+A.
    ''' </summary>
    Public ListType As Byte
    Dim Selected As Boolean
    Dim ItemBelow As Integer
    'Type liste = ListType ==> 0:inutilisé, 1:connexion des élèves, 2:élèves à bloquer, 
    '           3:élèves ou frames autorisés à voir , 4:sélection de fichier à jouer ou à afficher, 
    '           5:fichiers d'un répertoire, 6:images d'un répertoire
    Private Sub UserSelectList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Runs after FormClosing has already read the selection, so clearing the items and mode
        ' here loses nothing; the wait cursors set on Enter are undone too.
        ListType = 0
        ListBox_UserSelect.BackColor = Color.FromArgb(128, 191, 255)
        ListBox_UserSelect.Sorted = True
        ListBox_UserSelect.Items.Clear()
        ListBox_UserSelect.SelectionMode = SelectionMode.One
        ListBox_UserSelect.Cursor = Cursors.Hand
        My.Forms.Start.Cursor = Cursors.Default
    End Sub

    Private Sub UserSelectList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Selector As String
        Dim element As String
        Dim i As Integer
        Dim JustUserName As String
        Me.Hide()
        ' Cleared on every close, so it holds only this close's result and stays empty when
        ' nothing is selected.
        My.Forms.Teacher_Console.ListBox_Spare.Items.Clear()
        If ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple Then
            Selector = "                                                                                "
            '???????????????????????????????????????????????????????????????
            '!!!! si le texte entre les ? est modifié il faut rectifier  !!!!
            '...............................................................
            For i = 0 To ListBox_UserSelect.SelectedItems.Count - 1
                JustUserName = ListBox_UserSelect.SelectedItems(i)
                ' Every occurrence of the padding run is removed, leaving the bare name used as a
                ' file name or list entry.
                JustUserName = JustUserName.Replace(Selector, Nothing)
                ' Type 2 deletes each chosen name's .ope file under
                ' saverep\machines2\ComputerName; the attribute is set to Normal first because
                ' File.Delete refuses read-only files.
                If ListType = 2 Then
                    If IO.File.Exists(saverep & "machines2\" & ComputerName & "\" & JustUserName & ".ope") Then
                        IO.File.SetAttributes(saverep & "machines2\" & ComputerName & "\" & JustUserName & ".ope", IO.FileAttributes.Normal)
                        IO.File.Delete(saverep & "machines2\" & ComputerName & "\" & JustUserName & ".ope")
                    End If
                Else
                    My.Forms.Teacher_Console.ListBox_Spare.Items.Add(JustUserName)
                End If
            Next
        Else
            If Not ListBox_UserSelect.SelectedItem = Nothing Then
                If ListType = 1 Then
                    element = ListBox_UserSelect.SelectedItem
                    ' Items must be at least three characters long, or Substring throws.
                    element = element.Substring(0, 3)
                    My.Forms.Teacher_Console.ListBox_Spare.Items.Add(element)
                Else
                    ' For types 3 and 4 a click has already opened the file, and the full item
                    ' text is also copied here.
                    My.Forms.Start.Label_Test.Text = ListBox_UserSelect.SelectedItem
                End If
            End If
        End If
    End Sub

    Private Sub UserSelectList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Placed at a fixed offset from Start, with the offsets adjusted by ScaleUp.
        Me.Left = My.Forms.Start.Left + ScaleUp(200, False)
        Me.Top = My.Forms.Start.Top + ScaleUp(50, True)
        ' Types 1, 5 and 6 keep the default colour that FormClosed restores.
        If ListType = 4 Then
            If Not IsVideo Then
                ListBox_UserSelect.BackColor = Color.White
            Else
                ListBox_UserSelect.BackColor = Color.FromArgb(64, 191, 255)
            End If
        ElseIf ListType = 3 Then
            ListBox_UserSelect.BackColor = Color.FromArgb(192, 220, 192)
        ElseIf ListType = 2 Then
            ListBox_UserSelect.BackColor = Color.FromArgb(191, 191, 64)
        End If
        If ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple Then
            Me.Text = GetText(568, 1, False)
            '???????????????????????????????????????????????????????????????????????
            '!!!! si le texte entre les ? est modifié il faut rectifier aussi  !!!!
            '.......................................................................
        End If
    End Sub

    Private Sub UserSelectList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The timer defers the request until the form is visible; Tick stops it first, so it fires
        ' once per showing.
        Timer_Request.Start()
    End Sub

    Private Sub Timer_Request_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Request.Tick
        Timer_Request.Stop()
        If Not TextBox_Request.Text = Nothing Then
            ' Only the first line is shown, and the box is cleared so the same request does not
            ' reappear.
            ShowRequest(TextBox_Request.Lines(0), "&OK", "", "", False, 0)
            TextBox_Request.Text = Nothing
        End If
    End Sub

    Private Sub ListBox_UserSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox_UserSelect.Click
        ' In multi mode a click only changes the selection; committing needs Enter.
        If ListBox_UserSelect.SelectionMode = SelectionMode.One Then
            If ListType = 3 Then
                My.Forms.Images.OpenFile2(ListBox_UserSelect.SelectedItem)
            ElseIf ListType = 4 Then
                My.Forms.Audio_Video.OpenFile2(ListBox_UserSelect.SelectedItem)
            End If
            ' Close raises FormClosing, which then hands the item on.
            Me.Close()
        End If
    End Sub
    Private Sub ListBox_UserSelect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox_UserSelect.KeyDown
        Dim i As Integer
        If ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple Then
            If e.KeyCode = Keys.Enter Then
                ' Wait cursors cover FormClosing's file work.
                ListBox_UserSelect.Cursor = Cursors.WaitCursor
                My.Forms.Start.Cursor = Cursors.WaitCursor
                Me.Close()
            ElseIf e.KeyCode = Keys.A And e.Control AndAlso (ListType = 5 Or ListType = 6) Then
                For i = 0 To ListBox_UserSelect.Items.Count - 1
                    ListBox_UserSelect.SetSelected(i, True)
                Next
            End If
        End If
    End Sub
    Private Sub ListBox_UserSelect_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox_UserSelect.MouseMove
        'retrouver la possibilité de déselectionner un item avec un clic précédé de la touche CTRL comme sous VB 6.0
        Dim MP As Point
        Dim row As Integer
        If ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple Then
            MP = New Point(e.X, e.Y)
            ' IndexFromPoint gives ListBox.NoMatches when the pointer is below the last item.
            ItemBelow = ListBox_UserSelect.IndexFromPoint(MP) 'trovo l'indice relativo alla destinazione dello spostamento
            ' Records, before the button is pressed, whether the item under the pointer is already
            ' selected.
            Selected = False
            For Each row In ListBox_UserSelect.SelectedIndices 'scorro tutte le righe selezionate
                If row = ItemBelow Then
                    Selected = True
                End If
            Next
        End If
    End Sub
    Private Sub ListBox_UserSelect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox_UserSelect.MouseUp
        ' Deselects that item on release if it was selected before the click.
        If Selected AndAlso ItemBelow <> ListBox.NoMatches Then
            ListBox_UserSelect.SetSelected(ItemBelow, False)
        End If
    End Sub
End Class
