''' <summary>
''' Edits sequences of light steps, each a type value from the lighttypes lookup and a duration,
''' held in DataSet1's custlights table and shown in DataGridView1 through CustlightsBindingSource.
''' lbox_pattern picks one of three slots. Each slot is read from and written to its own XML file
''' under CLEO\ELM of Form1's path, and its name is kept in Form1.custname. Switching slots first
''' offers to save the slot being left, then unbinds the grid, reloads the table and accepts its
''' changes. A preview on BackgroundWorker1 pauses on the worker thread and hands each step's image
''' changes to the UI thread. Wherever rows are rebuilt or removed under the grid, the grid is
''' unbound or its current cell cleared first.
''' </summary>
Public Class custdiag
    ''' <summary>
    ''' Built once, when the dialog is created, from Form1's path text at that moment, so later
    ''' edits to that text don't change where slots load and save.
    ''' </summary>
    Dim elmsetpath As String = Form1.txt_gtapath.Text & "\CLEO\ELM\"
    ''' <summary>
    ''' Stays 1 while Load runs, which suppresses the over-99 warning, the name-change flag and the
    ''' save prompt for the first slot load.
    ''' </summary>
    Dim isloading As Integer = 0
    ''' <summary>
    ''' Set to 1 after the first over-99 warning, so the warning shows at most once for each
    ''' instance of the dialog.
    ''' </summary>
    Private alreadywarned As Integer = 0
    ''' <summary>
    ''' Decides whether a Button7 click starts a preview or cancels the one running.
    ''' </summary>
    Private prev_running As Boolean = False
    ''' <summary>
    ''' Slot number 1 to 3, one above lbox_pattern's index; it picks both the file and the
    ''' Form1.custname entry that save_current_pattern writes.
    ''' </summary>
    Dim selected_pattern As Integer = 1
    Dim name_changed As Boolean = False
    ' Removing or clearing steps leaves no change in the table that HasChanges would see.
    Dim rows_removed As Boolean = False
    ''' <summary>
    ''' Saves the current slot without asking, even when nothing changed. Cancel below closes
    ''' without writing anything.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        save_current_pattern()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub
    ''' <summary>
    ''' Type values 0 to 3 turn lights on and 10 to 13 turn them off. preview_start matches on these
    ''' names, so renaming one here stops that step from changing the preview.
    ''' </summary>
    Private Sub load_light_types()
        With Me.DataSet1.Tables("lighttypes")
            .Rows.Clear()
            .Rows.Add(0, "All On")
            .Rows.Add(1, "Left On")
            .Rows.Add(2, "Right On")
            .Rows.Add(3, "Rear On")
            .Rows.Add(10, "All Off")
            .Rows.Add(11, "Left Off")
            .Rows.Add(12, "Right Off")
            .Rows.Add(13, "Rear Off")
        End With
    End Sub

    ''' <summary>
    ''' Mono's grid shows a combo cell's raw value and commits the text of the chosen item, which
    ''' the numeric type column refuses. So a type's name is shown here, and the value of a type
    ''' picked from the list is stored as it is picked.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        ' For example, a type cell holding 11 is shown as "Left Off". A value with no match in the
        ' lookup is left to show as it is.
        If e.ColumnIndex = 0 AndAlso IsNumeric(e.Value) Then
            Dim found() As DataRow = Me.DataSet1.lighttypes.Select("value = " & e.Value)
            If found.Length > 0 Then
                e.Value = found(0).Item("name")
                e.FormattingApplied = True
            End If
        End If
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' The grid reuses its editing control across edits, so the handler is removed before it is
        ' added, to stop type_picked from being attached again on every edit and running several
        ' times for one pick.
        RemoveHandler CType(e.Control, ComboBox).SelectionChangeCommitted, AddressOf type_picked
        AddHandler CType(e.Control, ComboBox).SelectionChangeCommitted, AddressOf type_picked
    End Sub

    Private Sub type_picked(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only picks in the type column are stored this way; other columns commit normally.
        If DataGridView1.CurrentCell.ColumnIndex = 0 Then
            Dim row As Integer = DataGridView1.CurrentCell.RowIndex
            Dim picked As Object = CType(sender, ComboBox).SelectedValue
            ' The edit is closed first, as closing it resets the cell. On the blank row Mono then
            ' starts another blank step, which is dropped.
            DataGridView1.CancelEdit()
            DataGridView1(0, row).Value = picked
            CustlightsBindingSource.CancelEdit()
        End If
    End Sub

    ''' <summary>
    ''' A click into Mono's blank row starts two steps there, so this adds the one step first, the
    ''' way slot loads do, and the grid's click lands on it. A click on a row header makes that
    ''' step the current one, which X and the move buttons act on, as on Windows.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Dim hit As DataGridView.HitTestInfo = DataGridView1.HitTest(e.X, e.Y)
        If hit.RowIndex < 0 Then Exit Sub
        ' The row is added straight to the table while the grid is unbound, with any half-added
        ' step cancelled, so the rebound grid holds one real step at the clicked index. The
        ' current cell is then set at that same index, which is now the new step.
        If hit.Type = DataGridViewHitTestType.Cell And DataGridView1.Rows(hit.RowIndex).IsNewRow Then
            DataGridView1.DataSource = Nothing
            CustlightsBindingSource.CancelEdit()
            Me.DataSet1.custlights.Rows.Add(Me.DataSet1.custlights.NewRow())
            DataGridView1.DataSource = CustlightsBindingSource
            DataGridView1.CurrentCell = DataGridView1(hit.ColumnIndex, hit.RowIndex)
        ElseIf hit.Type = DataGridViewHitTestType.RowHeader And Not DataGridView1.Rows(hit.RowIndex).IsNewRow Then
            DataGridView1.CurrentCell = DataGridView1(0, hit.RowIndex)
        End If
    End Sub

    Private Sub custdiag_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Cleared at the end, so the save prompt and the name flag stay quiet through the first
        ' slot load below.
        isloading = 1
        ' Mono's grid raises no RowsAdded for bound rows, so the count also follows the list, after
        ' the grid has taken each change.
        AddHandler CustlightsBindingSource.ListChanged, AddressOf DataGridView1_RowsAdded
        load_light_types()
        ' Selecting index 0 raises SelectedIndexChanged, which loads slot 1 into the table.
        lbox_pattern.SelectedIndex = 0
        name_changed = False
        isloading = 0
    End Sub

    ''' <summary>
    ''' Empties every step of the current slot. Nothing is written until the slot is saved.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DataGridView1.DataSource = Nothing
        CustlightsBindingSource.CancelEdit()
        Me.DataSet1.custlights.Clear()
        rows_removed = True
        DataGridView1.DataSource = CustlightsBindingSource
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Replaces the current slot's steps with those read from the chosen file. If reading
        ' fails, the message is shown and the grid is rebound to whatever the table then holds.
        ' Rows read in count as changes, so switching slots will offer to save them.
        OpenFileDialog1.InitialDirectory = IO.Directory.GetCurrentDirectory()
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            Try
                DataGridView1.DataSource = Nothing
                CustlightsBindingSource.CancelEdit()
                Me.DataSet1.custlights.Clear()
                Me.DataSet1.custlights.ReadXml(OpenFileDialog1.FileName)
            Catch ex As Exception
                MsgBox("error reading XML file: " & ex.Message)
            End Try
            DataGridView1.DataSource = CustlightsBindingSource


        End If

    End Sub

    ''' <summary>
    ''' Writes the current steps to the chosen file in the same XML form the slot files use, so
    ''' Button2 can read it back.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SaveFileDialog1.InitialDirectory = IO.Directory.GetCurrentDirectory()
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.DataSet1.custlights.WriteXml(SaveFileDialog1.FileName)

        End If

    End Sub

    ''' <summary>
    ''' Moves the current step up one place by copying its values into a new row, removing the old
    ''' row and inserting the copy one index higher up. For example, the step at index 3 is
    ''' reinserted at 2 and then selected there. The first step, at index 0, is never moved.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim RowIndex As Integer
        If DataGridView1.CurrentRow IsNot Nothing AndAlso Not DataGridView1.CurrentRow.IsNewRow Then
            RowIndex = DataGridView1.CurrentRow.Index
            Dim valuetorem() As Object = Me.DataSet1.Tables("custlights").Rows(RowIndex).ItemArray()

            If RowIndex > 0 And RowIndex < DataGridView1.Rows.Count Then

                Dim q As DataRow = Me.DataSet1.Tables("custlights").NewRow
                q.ItemArray() = valuetorem
                ' Mono's grid keeps a current cell on the removed row and fails when it moves on.
                DataGridView1.CurrentCell = Nothing
                Me.DataSet1.Tables("custlights").Rows.RemoveAt(RowIndex)
                Me.DataSet1.Tables("custlights").Rows.InsertAt(q, RowIndex - 1)
                DataGridView1.Rows(RowIndex - 1).Selected = True
                DataGridView1.CurrentCell = DataGridView1(1, RowIndex - 1)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves the current step down one place the same way. With the blank new row counted in
    ''' Rows.Count, a grid with 5 steps has 6 rows, so steps 0 to 3 can move while the last step, at
    ''' index 4, stays.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim RowIndex As Integer
        If DataGridView1.CurrentRow IsNot Nothing AndAlso Not DataGridView1.CurrentRow.IsNewRow Then
            RowIndex = DataGridView1.CurrentRow.Index
            Dim valuetorem() As Object = Me.DataSet1.Tables("custlights").Rows(RowIndex).ItemArray()

            If RowIndex < DataGridView1.Rows.Count - 2 Then
                Dim q As DataRow = Me.DataSet1.Tables("custlights").NewRow
                q.ItemArray() = valuetorem
                ' Mono's grid keeps a current cell on the removed row and fails when it moves on.
                DataGridView1.CurrentCell = Nothing
                Me.DataSet1.Tables("custlights").Rows.RemoveAt(RowIndex)
                Me.DataSet1.Tables("custlights").Rows.InsertAt(q, RowIndex + 1)
                DataGridView1.Rows(RowIndex + 1).Selected = True
                DataGridView1.CurrentCell = DataGridView1(1, RowIndex + 1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the current step and marks the slot as changed for the save prompt. The blank new
    ''' row is never removed.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If DataGridView1.CurrentRow IsNot Nothing AndAlso Not DataGridView1.CurrentRow.IsNewRow Then
            Dim RowIndex As Integer = DataGridView1.CurrentRow.Index
            ' Mono's grid keeps a current cell on the removed row and fails when it moves on.
            DataGridView1.CurrentCell = Nothing
            Me.DataSet1.Tables("custlights").Rows.RemoveAt(RowIndex)
            rows_removed = True
        End If

    End Sub


    ''' <summary>
    ''' Also serves as the BindingSource's ListChanged handler, which is why its arguments are typed
    ''' loosely. The count shown is the grid's RowCount, whereas the warning tests the table and
    ''' fires once it holds 100 steps or more.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.RowsAdded, DataGridView1.DataSourceChanged
        txt_rowcount.Text = DataGridView1.RowCount

        If alreadywarned = 0 And isloading = 0 And Me.DataSet1.custlights.Rows.Count > 99 Then
            MsgBox("Warning - You Currently have over 99 patterns - this may cause a crash at runtime!")
            alreadywarned = 1
        End If
    End Sub
    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        txt_rowcount.Text = DataGridView1.RowCount
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and walks the grid rows in order. It stops at the blank new row or
    ''' when cancellation is pending. Any exception, such as a type value with no entry in the
    ''' lookup, ends the preview with a message.
    ''' </summary>
    Private Sub preview_start()
        clear_selection()
        Try
            For Each row As DataGridViewRow In DataGridView1.Rows
                If Not row.IsNewRow Then
                    ' Invoke waits until the step has been shown, so duration is already set when
                    ' the pause below reads it.
                    Dim duration As Integer
                    ' Controls may only be changed on the thread that created them, so each step is
                    ' shown on the UI thread and only the pause runs here.
                    Me.Invoke(New SetCallback(Sub()
                        row.Selected = True
                        DataGridView1.Update()
                        ' "All On" and "All Off" change all three preview images. A name that
                        ' matches no branch changes nothing, but still pauses.
                        Dim radiostate As String = Me.DataSet1.lighttypes.Select("value = " & row.Cells(0).Value)(0).Item("name")
                        duration = row.Cells(1).Value
                        If radiostate = "Left On" Then
                            left_on()
                        ElseIf radiostate = "Right On" Then
                            right_on()
                        ElseIf radiostate = "Rear On" Then
                            rear_on()
                        ElseIf radiostate = "Left Off" Then
                            left_off()
                        ElseIf radiostate = "Right Off" Then
                            right_off()
                        ElseIf radiostate = "Rear Off" Then
                            rear_off()
                        ElseIf radiostate = "All On" Then
                            right_on()
                            left_on()
                            rear_on()
                        ElseIf radiostate = "All Off" Then
                            right_off()
                            left_off()
                            rear_off()
                        End If
                    End Sub))
                    ' Thread.Sleep takes milliseconds, so a duration of 500 pauses for half a
                    ' second. A duration of zero or below skips the pause. Cancellation is only
                    ' checked after the pause.
                    If duration > 0 Then System.Threading.Thread.Sleep(duration)
                    If BackgroundWorker1.CancellationPending() Then Exit For
                Else
                    Exit For
                End If
            Next row
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' One parameterless delegate type serves both the step lambda and clear_selection's call back
    ''' onto the UI thread.
    ''' </summary>
    Public Delegate Sub SetCallback()


    ''' <summary>
    ''' Called from the worker thread, it calls itself again on the UI thread, where the selection
    ''' is actually cleared.
    ''' </summary>
    Private Sub clear_selection()
        If Me.DataGridView1.InvokeRequired Then
            Dim d As New SetCallback(AddressOf clear_selection)
            Me.Invoke(d)
        Else
            Me.DataGridView1.ClearSelection()
        End If
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If prev_running Then
            Button7.Text = ">"
            prev_running = False
            ' The worker only stops after its current pause, and cannot be started again before.
            Button7.Enabled = False
            BackgroundWorker1.CancelAsync()
        Else
            Button7.Text = "X"
            prev_running = True


            ' DoWork runs preview_start on a pool thread. RunWorkerCompleted restores the button
            ' whether the preview ended or was cancelled.
            BackgroundWorker1.RunWorkerAsync()
        End If
    End Sub
    ''' <summary>
    ''' Each of the six helpers sets one preview picture to an on or off image. They are only called
    ''' from inside preview_start's Invoke, on the UI thread.
    ''' </summary>
    Private Sub left_on()
        prev_left.BackgroundImage = My.Resources.left_on

    End Sub
    Private Sub right_on()
        prev_right.BackgroundImage = My.Resources.right_on

    End Sub
    Private Sub rear_on()
        prev_rear.BackgroundImage = My.Resources.mod_on

    End Sub
    Private Sub left_off()
        prev_left.BackgroundImage = My.Resources.left_off

    End Sub
    Private Sub right_off()
        prev_right.BackgroundImage = My.Resources.right_off

    End Sub
    Private Sub rear_off()
        prev_rear.BackgroundImage = My.Resources.mod_off

    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        preview_start()
    End Sub

    ''' <summary>
    ''' Raised on the UI thread, so the button can be reset here directly. Enabling it again allows
    ''' a new preview after a cancel.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        prev_running = False
        Button7.Text = ">"
        Button7.Enabled = True
    End Sub
    ''' <summary>
    ''' Slot 1 uses the file name without a number, while the others append theirs, so slot 3 writes
    ''' custlights3.xml. Writing does not accept changes; the table's changes are only accepted when
    ''' a slot is reloaded.
    ''' </summary>
    Private Sub save_current_pattern()
        If selected_pattern = 1 Then
            Me.DataSet1.custlights.WriteXml(elmsetpath & "custlights.xml")
        Else
            Me.DataSet1.custlights.WriteXml(elmsetpath & "custlights" & selected_pattern & ".xml")
        End If
        Form1.custname(selected_pattern) = txt_cname.Text
    End Sub
    ''' <summary>
    ''' Asks only when the table has changes or the name or removed-row flag is set. It returns True
    ''' when the slot is saved or there is nothing to save, and False on No. While loading, it asks
    ''' nothing and returns False.
    ''' </summary>
    Private Function check_save_changes() As Boolean
        If isloading = 0 Then
            If Me.DataSet1.HasChanges() Or name_changed Or rows_removed Then

                Dim my_result As MsgBoxResult
                my_result = MsgBox("Changes detected. Do you want to save the changes first?", MsgBoxStyle.YesNo, "Save Changes?")

                If my_result = MsgBoxResult.Yes Then
                    save_current_pattern()
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        End If
    End Function
    ''' <summary>
    ''' The prompt comes first, while selected_pattern still names the slot being left, so a Yes
    ''' saves that slot and not the new one.
    ''' </summary>
    Private Sub lbox_pattern_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbox_pattern.SelectedIndexChanged

        Try
            check_save_changes()
            ' Mono's grid loses or adds step rows when the table is reloaded under it, so it is
            ' unbound, with any half-added step dropped, until the slot has loaded.
            DataGridView1.DataSource = Nothing
            CustlightsBindingSource.CancelEdit()
            Me.DataSet1.custlights.Clear()

            ' List index 0, 1 and 2 maps to slot 1, 2 and 3. A slot with no file yet is left
            ' empty.
            If lbox_pattern.SelectedIndex = 0 Then

                selected_pattern = 1
                If IO.File.Exists(elmsetpath & "custlights.xml") Then

                    Me.DataSet1.custlights.ReadXml(elmsetpath & "custlights.xml")
                End If
                txt_cname.Text = Form1.custname(1)
            ElseIf lbox_pattern.SelectedIndex = 1 Then

                selected_pattern = 2
                If IO.File.Exists(elmsetpath & "custlights2.xml") Then
                    Me.DataSet1.custlights.ReadXml(elmsetpath & "custlights2.xml")
                End If
                txt_cname.Text = Form1.custname(2)
            Else
                selected_pattern = 3
                If IO.File.Exists(elmsetpath & "custlights3.xml") Then
                    Me.DataSet1.custlights.ReadXml(elmsetpath & "custlights3.xml")
                End If
                txt_cname.Text = Form1.custname(3)
            End If

            ' Loaded rows become unchanged, so HasChanges starts out false for the new slot. The
            ' flags are cleared to match.
            Me.DataSet1.AcceptChanges()
            name_changed = False
            rows_removed = False
        Catch ex As System.Exception
            MsgBox(ex.Message)
        End Try
        ' The grid is rebound even after an error, showing whatever the table then holds.
        DataGridView1.DataSource = CustlightsBindingSource
    End Sub

    Private Sub txt_cname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_cname.TextChanged
        ' A name typed after loading counts as a change, and so does the text set by each slot
        ' switch. That flag is then cleared again in lbox_pattern_SelectedIndexChanged.
        If isloading = 0 Then
            name_changed = True
        End If
    End Sub
End Class
