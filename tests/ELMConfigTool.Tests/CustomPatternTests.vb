''' <summary>
''' Drives the custom light pattern dialog through the main window as a user would, and checks what
''' it writes to the pattern XML files and to ELM.ini. Each test seeds files with WritePattern and
''' WriteIni, then WithDialog queues a script that Shown runs once the dialog opens modally. Grid
''' work goes through Pick and Click, which raise the grid's own protected handlers so the dialog
''' reacts as it does to real input. Types reads what the grid shows and Steps reads what reached
''' disk, so each test compares both sides. The dialog is a default instance, so its data carries
''' over between openings within one test.
''' </summary>
Public Class CustomPatternTests
    Inherits FormTest

    ''' <summary>Opens the dialog from the main window's button and works it with the given steps.</summary>
    Private Sub WithDialog(work As Action(Of ELMConfigTool.custdiag))
        ' The dialog's button is on the Optional Settings panel. Panel() opens that panel by
        ' clicking its toggle, and a second click would close it again, so the main window is
        ' reused as it is when the panel already shows.
        Dim form = If(Main().Panel2.Visible, Main(), Panel())
        ' The script is queued before the click because the click blocks until the modal dialog
        ' closes, and Shown's timer runs the script on the dialog in the meantime.
        Shown.Answer(New Action(Of Form)(Sub(f) work(CType(f, ELMConfigTool.custdiag))))
        form.Button3.PerformClick()
        ' A failed assertion inside the script only closes the window and is kept in Failure, so
        ' it is rethrown here with its original stack to fail the test.
        If Shown.Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Shown.Failure).Throw()
    End Sub

    Private Shared Function Types(dialog As ELMConfigTool.custdiag) As String()
        ' The grid's blank new row is skipped, so the result lists only real steps, each by the
        ' text its type shows, such as "Left On" for type 1.
        Return dialog.DataGridView1.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).FormattedValue)).ToArray()
    End Function

    Private Function Steps(name As String) As String()
        Dim data As New ELMConfigTool.DataSet1()
        ' The saved file is read into a fresh dataset, not the dialog's own, so only what reached
        ' disk is compared; each step becomes "type/pause", e.g. "3/250".
        data.custlights.ReadXml(Path.Combine(Elm, name))
        Return data.custlights.Cast(Of ELMConfigTool.DataSet1.custlightsRow)().Select(Function(r) r.type & "/" & r.waitafter).ToArray()
    End Function

    ''' <summary>Picks an item of a grid combo box as a user would, from its drop-down list.</summary>
    Private Shared Sub Pick(dialog As ELMConfigTool.custdiag, row As Integer, item As String)
        dialog.DataGridView1.CurrentCell = dialog.DataGridView1(0, row)
        dialog.DataGridView1.BeginEdit(True)
        ' BeginEdit(True) on a combo box cell puts a ComboBox in EditingControl, which this cast
        ' relies on.
        Dim box = CType(dialog.DataGridView1.EditingControl, ComboBox)
        box.SelectedIndex = box.FindStringExact(item)
        ' Setting SelectedIndex from code does not raise SelectionChangeCommitted, so the
        ' protected raiser is invoked to make the grid take the choice as a user's.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Clicks a grid cell as a user's mouse would; column -1 is the row's header.</summary>
    Private Shared Sub Click(grid As DataGridView, column As Integer, row As Integer)
        Dim place = grid.GetRowDisplayRectangle(row, False)
        ' Column -1 aims at the middle of the row header; any other column aims 10 pixels inside
        ' the cell's left edge, and the y is the row's vertical middle.
        Dim x = If(column < 0, grid.RowHeadersWidth \ 2, grid.GetCellDisplayRectangle(column, row, False).X + 10)
        Dim press As New MouseEventArgs(MouseButtons.Left, 1, x, place.Y + place.Height \ 2, 0)
        For Each handler In {"OnMouseDown", "OnMouseUp"}
            ' Calling the grid's protected mouse handlers lets the grid's own hit testing decide
            ' what the press picks, a header or a cell, just as a mouse press would.
            GetType(DataGridView).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {press})
        Next
    End Sub

    <Test>
    Public Sub OpensOnSlotOneAndOkSavesItIntoElmIni()
        ' Types 1, 12 and 3 show as Left On, Right Off and Rear On, each followed by its pause.
        WritePattern("custlights.xml", 1, 500, 12, 250, 3, 1000)
        WriteIni("[Settings]", "[Keys]", "[CustomPat1]", "name = Flash", "[CustomPat2]", "[CustomPat3]")
        WithDialog(Sub(dialog)
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On", "Right Off", "Rear On"}))
                       Assert.That(dialog.txt_cname.Text, [Is].EqualTo("Flash"))
                       ' Changing row 1 from type 12 to type 3 must reach the file as "3/250" and
                       ' cusp1, since cusp numbering starts at 0.
                       Pick(dialog, 1, "Rear On")
                       dialog.txt_cname.Text = "Strobe"
                       dialog.OK_Button.PerformClick()
                   End Sub)
        Assert.That(Steps("custlights.xml"), [Is].EqualTo({"1/500", "3/250", "3/1000"}))
        ' cuscount is the number of steps and name takes the text box.
        Assert.That({Ini("CustomPat1", "name"), Ini("CustomPat1", "cuscount"), Ini("CustomPat1", "cusp1")}, [Is].EqualTo({"Strobe", "3", "3"}))

        WithDialog(Sub(dialog)
                       dialog.txt_cname.Text = "Other"
                       ' Button1 empties the grid; Cancel must leave both files as they were.
                       dialog.Button1.PerformClick()
                       dialog.Cancel_Button.PerformClick()
                   End Sub)
        WithDialog(Sub(dialog)
                       ' Reopening after Cancel shows the saved steps again, not the cleared grid.
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On", "Rear On", "Rear On"}))
                       dialog.Cancel_Button.PerformClick()
                   End Sub)
        Assert.That(Steps("custlights.xml"), [Is].EqualTo({"1/500", "3/250", "3/1000"}))
        Assert.That(Ini("CustomPat1", "name"), [Is].EqualTo("Strobe"))
    End Sub

    <Test>
    Public Sub SlotsLoadTheirFilesAndAskBeforeDroppingChanges()
        ' Slot 1 reads custlights.xml and slot 2 reads custlights2.xml; slot 3's custlights3.xml
        ' does not exist.
        WritePattern("custlights.xml", 1, 10, 3, 20)
        WritePattern("custlights2.xml", 2, 10, 11, 50)
        WriteIni("[Settings]", "[Keys]", "[CustomPat1]", "[CustomPat2]", "name = Two", "[CustomPat3]")
        WithDialog(Sub(dialog)
                       dialog.DataGridView1.CurrentCell = dialog.DataGridView1(0, 0)
                       ' Button6 deletes the current row's step, a change that makes leaving slot
                       ' 1 ask first.
                       dialog.Button6.PerformClick()
                       ' Queued before the switch because the "Changes detected" question opens
                       ' during the SelectedIndex change; Yes saves slot 1 as just "3/20".
                       Shown.Answer(DialogResult.Yes)
                       dialog.lbox_pattern.SelectedIndex = 1
                       Assert.That(Types(dialog), [Is].EqualTo({"Right On", "Left Off"}))
                       Assert.That(dialog.txt_cname.Text, [Is].EqualTo("Two"))
                       dialog.DataGridView1.CurrentCell = dialog.DataGridView1(0, 0)
                       ' Button4 moves row 0 down, so slot 2 is saved as "11/50", "2/10".
                       dialog.Button4.PerformClick()
                       Shown.Answer(DialogResult.Yes)
                       dialog.lbox_pattern.SelectedIndex = 2
                       Assert.That(Types(dialog), [Is].Empty)
                       ' A new name alone counts as a change; answering No leaves custlights3.xml
                       ' unwritten.
                       dialog.txt_cname.Text = "Three"
                       Shown.Answer(DialogResult.No)
                       dialog.lbox_pattern.SelectedIndex = 0
                       ' Clearing slot 1 and answering No keeps its file at "3/20".
                       dialog.Button1.PerformClick()
                       Shown.Answer(DialogResult.No)
                       dialog.lbox_pattern.SelectedIndex = 1
                       dialog.Cancel_Button.PerformClick()
                   End Sub)
        ' Each of the four slot switches followed a change and asked once; Cancel asked nothing.
        Assert.That(Shown.Texts.Where(Function(t) t.StartsWith("Changes detected")).Count, [Is].EqualTo(4))
        Assert.That(Steps("custlights.xml"), [Is].EqualTo({"3/20"}))
        Assert.That(Steps("custlights2.xml"), [Is].EqualTo({"11/50", "2/10"}))
        Assert.That(File.Exists(Path.Combine(Elm, "custlights3.xml")), [Is].False)
    End Sub

    <Test>
    Public Sub StepsMoveWithinTheEndsAndAreDeletedOrCleared()
        WritePattern("custlights.xml", 1, 10, 2, 10, 3, 10)
        WithDialog(Sub(dialog)
                       Dim grid = dialog.DataGridView1
                       ' Starts on Rear On, the last of Left On, Right On, Rear On.
                       grid.CurrentCell = grid(1, 2)
                       ' Button5 moves the current step up; the third press finds it at the top
                       ' and changes nothing.
                       dialog.Button5.PerformClick()
                       dialog.Button5.PerformClick()
                       dialog.Button5.PerformClick()
                       Assert.That(Types(dialog), [Is].EqualTo({"Rear On", "Left On", "Right On"}))
                       grid.CurrentCell = grid(1, 2)
                       ' Button4 moves a step down and leaves the last row where it is.
                       dialog.Button4.PerformClick()
                       Assert.That(Types(dialog), [Is].EqualTo({"Rear On", "Left On", "Right On"}))
                       grid.CurrentCell = grid(1, 0)
                       dialog.Button4.PerformClick()
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On", "Rear On", "Right On"}))
                       ' The current cell followed the moved step to row 1, so Button6 deletes
                       ' Rear On.
                       dialog.Button6.PerformClick()
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On", "Right On"}))
                       ' The count box reads one more than the steps shown: 3 for 2 steps here,
                       ' then 102 for 101 after 99 rows are added straight to the dataset.
                       Assert.That(dialog.txt_rowcount.Text, [Is].EqualTo("3"))
                       For i = 1 To 99
                           dialog.DataSet1.custlights.AddcustlightsRow(0, 0, "10")
                       Next
                       Assert.That(dialog.txt_rowcount.Text, [Is].EqualTo("102"))
                       ' Row 101 is the blank row after 101 steps, so picking a type there adds a
                       ' 102nd step; the over-99 warning counted at the end appears exactly once
                       ' in the run.
                       Pick(dialog, 101, "Right Off")
                       Assert.That(dialog.DataSet1.custlights.Count, [Is].EqualTo(102))
                       dialog.Button1.PerformClick()
                       ' Button1 clears every step, so OK saves an empty pattern.
                       Assert.That(Types(dialog), [Is].Empty)
                       dialog.OK_Button.PerformClick()
                   End Sub)
        Assert.That(Shown.Texts.Where(Function(t) t.StartsWith("Warning - You Currently have over 99")).Count, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub OneClickOnTheBlankRowAddsOneStep()
        Directory.CreateDirectory(Elm)
        WithDialog(Sub(dialog)
                       ' On an empty slot the only row is the blank one; one click on it must add
                       ' exactly one step, of type All On.
                       Click(dialog.DataGridView1, 0, 0)
                       Assert.That(Types(dialog), [Is].EqualTo({"All On"}))
                       Pick(dialog, 0, "Left On")
                       ' Row 1 is now the blank row.
                       Click(dialog.DataGridView1, 0, 1)
                       Pick(dialog, 1, "Rear Off")
                       dialog.OK_Button.PerformClick()
                   End Sub)
        ' New steps get a pause of 100; Left On is type 1 and Rear Off is type 13.
        Assert.That(Steps("custlights.xml"), [Is].EqualTo({"1/100", "13/100"}))
    End Sub

    <Test>
    Public Sub XDeletesTheStepPickedByItsHeaderOrTheLastStep()
        WritePattern("custlights.xml", 1, 10, 2, 10, 3, 10)
        WithDialog(Sub(dialog)
                       ' Clicking row 1's header picks Right On, and Button6 deletes it.
                       Click(dialog.DataGridView1, -1, 1)
                       dialog.Button6.PerformClick()
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On", "Rear On"}))
                       ' This is a cell click rather than a header click; row 1 is also the last
                       ' step, so Rear On goes.
                       Click(dialog.DataGridView1, 1, 1)
                       dialog.Button6.PerformClick()
                       ' Clicking the remaining cell must not change the steps.
                       Click(dialog.DataGridView1, 1, 0)
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On"}))
                       dialog.Cancel_Button.PerformClick()
                   End Sub)
    End Sub

    <Test>
    Public Sub ExportWritesTheStepsThatImportReadsBack()
        WritePattern("custlights.xml", 1, 10, 13, 500)
        ' Deleted first so the check below can only pass on what this run exports; the relative
        ' name resolves in the working folder that FormTest sets.
        File.Delete("ELM-CustLight.xml")
        ' Builds a script that presses the button with the given caption on a file window.
        Dim press = Function(caption As String) New Action(Of Form)(Sub(files) files.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick())
        WithDialog(Sub(dialog)
                       Shown.Answer(press("Save"))
                       ' Button3 exports through a save window answered by its Save button;
                       ' Button1 then clears the grid, so only the import can bring the steps
                       ' back.
                       dialog.Button3.PerformClick()
                       dialog.Button1.PerformClick()
                       Shown.Answer(press("Open"))
                       ' Button2 imports through an open window answered by its Open button.
                       dialog.Button2.PerformClick()
                       Assert.That(Types(dialog), [Is].EqualTo({"Left On", "Rear Off"}))
                       dialog.Cancel_Button.PerformClick()
                   End Sub)
        ' Type 13 (Rear Off) must appear in the exported XML.
        Assert.That(File.ReadAllText("ELM-CustLight.xml"), Does.Contain("<type>13</type>"))
    End Sub

    <Test>
    Public Sub PreviewLightsEachPictureByTypeAndStops()
        ' All On, Left Off and Rear Off, each with a pause of 10.
        WritePattern("custlights.xml", 0, 10, 11, 10, 13, 10)
        ' The preview's worker may change no control itself.
        Control.CheckForIllegalCrossThreadCalls = True
        WithDialog(Sub(dialog)
                       ' A picture counts as lit when its corner pixel is not fully transparent.
                       Dim lit = Function(picture As Panel) CType(picture.BackgroundImage, Bitmap).GetPixel(0, 0).A > 0
                       dialog.Button7.PerformClick()
                       Dim until = Date.Now.AddSeconds(10)
                       ' Button7 reads ">" again once the preview has run to its end; DoEvents
                       ' lets the worker's updates reach the form, and the 10-second limit keeps a
                       ' stuck preview from hanging the test.
                       While dialog.Button7.Text <> ">" AndAlso Date.Now < until
                           Application.DoEvents()
                       End While
                       ' All On, then Left Off and Rear Off: only the right side stays lit.
                       Assert.That({lit(dialog.prev_left), lit(dialog.prev_right), lit(dialog.prev_rear)}, [Is].EqualTo({False, True, False}))

                       ' Ten steps of 1000 make a preview far longer than the 3-second wait below.
                       dialog.Button1.PerformClick()
                       For i = 1 To 10
                           dialog.DataSet1.custlights.AddcustlightsRow(0, 0, "1000")
                       Next
                       dialog.Button7.PerformClick()
                       Threading.Thread.Sleep(200)
                       ' The second click stops the preview about 200 into its first pause.
                       dialog.Button7.PerformClick()
                       ' Start again while the stopped preview still finishes its pause.
                       dialog.Button7.PerformClick()
                       until = Date.Now.AddSeconds(3)
                       ' Within 3 seconds the worker must be idle and Button7 enabled, so the
                       ' restart cannot leave the long run going.
                       While dialog.BackgroundWorker1.IsBusy AndAlso Date.Now < until
                           Application.DoEvents()
                       End While
                       Assert.That(dialog.BackgroundWorker1.IsBusy, [Is].False)
                       Assert.That(dialog.Button7.Enabled, [Is].True)
                       dialog.Cancel_Button.PerformClick()
                   End Sub)
        ' The flag is shared by every control, so it is set back for the other tests.
        Control.CheckForIllegalCrossThreadCalls = False
        ' Only the dialog itself opened; no message box appeared during the preview.
        Assert.That(Shown.Texts, [Is].EqualTo({"Custom Light Pattern"}))
    End Sub
End Class
