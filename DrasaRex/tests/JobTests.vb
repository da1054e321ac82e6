Imports System.Reflection
Imports MicroStationDGN

''' <summary>One short test for each job of the program, through its window.</summary>
Public Class JobTests
    Inherits TestWindow

    ''' <summary>
    ''' Five levels, of which the base grid lists only Center, Outline and 既定, in that order; the
    ''' tests expect the 0 and defpoints levels to be kept out. The fields are kind, name, color,
    ''' line style and weight.
    ''' </summary>
    Private ReadOnly BaseRecords() As String = {
        "level|既定|0|0|0", "level|0|0|0|0", "level|Outline|1|0|2", "level|Center|3|4|0", "level|defpoints|7|0|0"}

    ''' <summary>
    ''' Levels 既定, OUTLINE, OLD and defpoints, plus two elements on OUTLINE, so the change grid gets
    ''' three rows and only OUTLINE counts as in use.
    ''' </summary>
    Private ReadOnly ChangeRecords() As String = {
        "level|既定|0|0|0", "level|OUTLINE|5|0|0", "level|OLD|1|0|0", "level|defpoints|7|0|0",
        "element|OUTLINE|5|0|0", "element|OUTLINE|5|1|3"}

    ''' <summary>
    ''' The remembered base path has to be set before the window opens, because the window loads it
    ''' while opening.
    ''' </summary>
    Private Sub OpenWithBase()
        Global.DrasaRex.My.MySettings.Default.DefaultBaseFile = Drawing("base.dgn", BaseRecords)
        OpenWindow()
    End Sub

    <Fact>
    Public Sub StartOpensChAttrWithItsOptionsAndExecuteDisabled()
        ' The check boxes take these settings as they stand: NotSettingColor False leaves
        ' chkSettingColor unticked, and NotSettingWeight, left True by TestWindow, leaves
        ' chkSettingWeight ticked.
        Global.DrasaRex.My.MySettings.Default.NotSettingColor = False
        Global.DrasaRex.My.MySettings.Default.NoUseLevelDelete = True
        Dim application As New Global.DrasaRex.My.MyApplication
        ' Runs the protected start-up step that the application framework calls, so the form
        ' tested is the one the project picks as its main form; the CType on the next line fails
        ' if that form is not ChAttr.
        GetType(Global.DrasaRex.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, Nothing)
        Window = CType(GetType(ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(application), ChAttr)
        Window.Show()

        Assert.Equal("属性変更", Window.Text)
        Assert.Equal({"基本レイヤ", "変更ファイル", "変更内容", "オプション"}, Window.TabControl1.TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())
        Assert.False(Window.chkSettingColor.Checked)
        Assert.True(Window.chkSettingWeight.Checked)
        Assert.True(Window.chkNoUseLevelDelete.Checked)
        Assert.False(Window.btnExecute.Enabled)
        Assert.True(application.SaveMySettingsOnExit)
    End Sub

    <Fact>
    Public Sub StartLoadsTheRememberedBaseDrawing()
        OpenWithBase()

        ' Only the remembered path was set, yet the grid is filled, so loading happens when the
        ' window opens.
        Assert.Equal({"Center", "Outline", "既定"}, Column(Window.dgBase, "dgiLevel"))
        ' A base alone does not enable Execute; the change file dropped below does.
        Assert.False(Window.btnExecute.Enabled)
        Drop("dgChangeFile_DragDrop", Drawing("change.dgn", ChangeRecords))
        Assert.True(Window.btnExecute.Enabled)
    End Sub

    <Fact>
    Public Sub BaseDrawingDroppedIsCopiedRememberedAndListed()
        OpenWindow()
        ' A .txt file is refused and the grid stays empty, even though its records are valid.
        Drop("dgBase_DragDrop", Drawing("base.txt", BaseRecords))
        Assert.Equal(0, Window.dgBase.RowCount)

        ' A unique name, because the window copies the dropped drawing under the same file name
        ' and remembers the copy's path in DefaultBaseFile.
        Dim base As String = Drawing("base-" & Guid.NewGuid().ToString("N") & ".dgn", BaseRecords)
        Drop("dgBase_DragDrop", base)
        Dim copy As String = Global.DrasaRex.My.MySettings.Default.DefaultBaseFile
        Assert.Equal(Path.GetFileName(base), Path.GetFileName(copy))
        Assert.Equal(File.ReadAllText(base), File.ReadAllText(copy))
        ' Dropping the remembered copy itself must leave its content intact, so copying a file
        ' onto its own path cannot empty it.
        Drop("dgBase_DragDrop", copy)
        Assert.Equal(File.ReadAllText(base), File.ReadAllText(copy))
        File.Delete(copy)

        Assert.Equal({"Center", "Outline", "既定"}, Column(Window.dgBase, "dgiLevel"))
        ' Rows follow grid order, so Center's 3|4|0 gives the first entry of each column,
        ' Outline's 1|0|2 the second and 既定's 0|0|0 the third.
        Assert.Equal({"3", "1", "0"}, Column(Window.dgBase, "dgiColor"))
        Assert.Equal({"4", "0", "0"}, Column(Window.dgBase, "dgiLineStyle"))
        Assert.Equal({"0", "2", "0"}, Column(Window.dgBase, "dgiWeight"))
        ' The 後レイヤ list starts with an empty entry, followed by the listed base levels.
        Assert.Equal({"", "Center", "Outline", "既定"}, Window.cboAfter.Items.Cast(Of String)().ToArray())
        ' The drop-down column's order is not checked, so it is sorted ordinally first; the empty
        ' string sorts first under that comparison.
        Assert.Equal({"", "Center", "Outline", "既定"}, Window.dgiAfter.Items.Cast(Of String)().OrderBy(Function(n) n, StringComparer.Ordinal).ToArray())
    End Sub

    <Fact>
    Public Sub AllCheckTicksAndUnticksCreatingAndDeleteEmptiesTheGrid()
        OpenWithBase()
        ' Each click flips dgiCreating for every row: the first ticks all three, the second clears
        ' them.
        Window.tsiAllCreate.PerformClick()
        Assert.Equal({"True", "True", "True"}, Column(Window.dgBase, "dgiCreating"))
        Window.tsiAllCreate.PerformClick()
        Assert.Equal({"False", "False", "False"}, Column(Window.dgBase, "dgiCreating"))

        ' The delete handler is called by name through reflection, not by a menu click.
        CallHandler("tsiDeleteBase_Click")
        Assert.Equal(0, Window.dgBase.RowCount)
    End Sub

    <Fact>
    Public Sub DroppedDrawingsListTheirLevelsOnce()
        OpenWindow()
        ' Both drawings share 既定, only a.dgn has an element on A, and notes.txt is dropped between
        ' them.
        Dim first As String = Drawing("a.dgn", "level|既定|0|0|0", "level|A|1|0|0", "level|defpoints|0|0|0", "element|A|1|0|0")
        Dim second As String = Drawing("b.dwg", "level|既定|0|0|0", "level|B|1|0|0", "element|既定|1|0|0")
        Drop("dgChangeFile_DragDrop", first, Drawing("notes.txt", "level|C|1|0|0"), second)

        ' Only the .dgn and .dwg files are listed, in drop order, with name and full path in
        ' separate columns.
        Assert.Equal({"a.dgn", "b.dwg"}, Column(Window.dgChangeFile, "dgiFileName"))
        Assert.Equal({first, second}, Column(Window.dgChangeFile, "dgiFilePath"))
        ' Levels of all files are merged, so 既定 appears once; defpoints is left out.
        Assert.Equal({"A", "B", "既定"}, Column(Window.dgChange, "dgiBefore"))
        ' A is in use through its element and B has none, while 既定 reads False even though b.dwg
        ' has an element on it.
        Assert.Equal({"True", "False", "False"}, Column(Window.dgChange, "dgiInUse"))

        ' With no base drawing loaded yet, the empty 後レイヤ maps a row to nothing and 既定 takes no 削除.
        Window.dgChange.Rows(0).Selected = True
        ' The combo box writes into the grid's selected row, here the A row.
        Window.cboAfter.SelectedIndex = 0
        Assert.Equal("", ChangeRow("A").Cells("dgiAfter").Value)
        Window.dgChange.ClearSelection()
        ChangeRow("既定").Selected = True
        ChangeRow("既定").Cells("dgiDelete").Value = True
        ' The tick is undone as the value is set, with no dialog, so the cell reads False at once.
        Assert.False(CBool(ChangeRow("既定").Cells("dgiDelete").Value))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheListOfFiles()
        OpenWindow()
        Drop("dgChangeFile_DragDrop", Drawing("change.dgn", ChangeRecords))
        Window.tsiClearChange.PerformClick()
        Assert.Equal(0, Window.dgChangeFile.RowCount)
    End Sub

    <Fact>
    Public Sub ReloadRebuildsTheLevelsFromTheListedFiles()
        Dim change As String = Drawing("change.dgn", ChangeRecords)
        OpenWindow()
        Drop("dgChangeFile_DragDrop", change)
        ' The tick on OLD shows that reloading discards it.
        ChangeRow("OLD").Cells("dgiDelete").Value = True
        ' Writes a level straight in the tab-separated form Drawing uses, so the file changes
        ' after it was listed.
        File.AppendAllText(change, "level" & vbTab & "NEW" & vbTab & "1" & vbTab & "0" & vbTab & "0" & vbLf)

        ' Reload re-reads the listed files: NEW joins at the end in file order, and every 削除 cell
        ' comes back empty rather than False.
        Window.tsiReLoad.PerformClick()
        Assert.Equal({"既定", "OUTLINE", "OLD", "NEW"}, Column(Window.dgChange, "dgiBefore"))
        Assert.Equal({"", "", "", ""}, Column(Window.dgChange, "dgiDelete"))
    End Sub

    <Fact>
    Public Sub MappingCopiesTheBaseAttributesAndAsksForZeroAndDefault()
        OpenWithBase()
        Drop("dgChangeFile_DragDrop", Drawing("change.dgn", "level|既定|0|0|0", "level|0|0|0|0", "level|OUTLINE|5|0|0", "level|OLD|1|0|0"))

        ' Mapping to a base level copies its color, line style and weight: Outline's 1, 0 and 2.
        MapLevel("OUTLINE", "Outline")
        Assert.Equal({"1", "0", "2"}, {"dgiAfterColor", "dgiAfterLineStyle", "dgiAfterWeight"}.Select(Function(c) ChangeRow("OUTLINE").Cells(c).Value.ToString).ToArray())
        Using closer As New ModalCloser
            ' Mapping the level named 0 raises one 確認 question; answered OK by default, the
            ' mapping stands and Center's color 3 is copied.
            MapLevel("0", "Center")
            Assert.Equal({"確認"}, closer.Titles)
            Assert.Equal("3", ChangeRow("0").Cells("dgiAfterColor").Value.ToString)
            ' With Cancel, mapping 既定 is undone: 後レイヤ goes back to Nothing and the copied color to
            ' an empty string.
            closer.Answer = DialogResult.Cancel
            MapLevel("既定", "Center")
            Assert.Null(ChangeRow("既定").Cells("dgiAfter").Value)
            Assert.Equal("", ChangeRow("既定").Cells("dgiAfterColor").Value)

            ChangeRow("既定").Cells("dgiDelete").Value = True
            Assert.False(CBool(ChangeRow("既定").Cells("dgiDelete").Value))
            Window.dgChange.ClearSelection()
            ChangeRow("OUTLINE").Selected = True
            ChangeRow("OLD").Selected = True
            ' With two rows selected, one choice in the combo box maps both.
            Window.cboAfter.SelectedItem = "Center"
            Assert.Equal({"Center", "Center"}, {"OUTLINE", "OLD"}.Select(Function(l) ChangeRow(l).Cells("dgiAfter").Value.ToString).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ByLevelButtonsTickEveryRow()
        OpenWindow()
        Drop("dgChangeFile_DragDrop", Drawing("change.dgn", ChangeRecords))
        ' Each ByLevel item flips its column for every row; weight is clicked twice, so it ends
        ' unticked on all three rows.
        Window.tsiByLevelColor.PerformClick()
        Window.tsiByLevelLineStyle.PerformClick()
        Window.tsiByLevelWeight.PerformClick()
        Window.tsiByLevelWeight.PerformClick()

        Assert.Equal({"True", "True", "True"}, Column(Window.dgChange, "dgiByLevelColor"))
        Assert.Equal({"True", "True", "True"}, Column(Window.dgChange, "dgiByLevelLineStyle"))
        Assert.Equal({"False", "False", "False"}, Column(Window.dgChange, "dgiByLevelWeight"))
    End Sub

    <Fact>
    Public Sub OptionsAreSavedOnClosingAndRestored()
        OpenWindow()
        Drop("dgChangeFile_DragDrop", Drawing("change.dgn", ChangeRecords))
        ' With unused-level deletion on, hiding unused rows leaves only OUTLINE visible, the one
        ' level with elements.
        Window.chkNoUseLevelDelete.Checked = True
        Window.chkHideNotUse.Checked = True
        Assert.Equal({False, True, False}, Window.dgChange.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Visible).ToArray())
        ' Turning the deletion option off disables the hide box and shows every row again.
        Window.chkNoUseLevelDelete.Checked = False
        Assert.False(Window.chkHideNotUse.Enabled)
        Assert.True(Window.dgChange.Rows.Cast(Of DataGridViewRow)().All(Function(r) r.Visible))

        Window.chkSettingColor.Checked = False
        Window.chkSettingLineStyle.Checked = True
        ' TopMost applies to the window at once.
        Window.chkTopMost.Checked = True
        Assert.True(Window.TopMost)
        Window.Close()

        OpenWindow()
        ' Weight stays ticked from TestWindow's NotSettingWeight, and unused deletion reads False
        ' as it was last set.
        Assert.Equal({False, True, True, False, True},
                     {Window.chkSettingColor.Checked, Window.chkSettingLineStyle.Checked, Window.chkSettingWeight.Checked, Window.chkNoUseLevelDelete.Checked, Window.chkTopMost.Checked})
    End Sub

    <Fact>
    Public Sub ExecuteMapsDeletesAndMarksTheFile()
        ' KEEP, with color 2, shows that a level mapped to the empty entry is left as it is.
        Dim change As String = Drawing("change.dgn", ChangeRecords.Concat({"level|KEEP|2|0|0"}).ToArray())
        OpenWithBase()
        Drop("dgChangeFile_DragDrop", change)
        MapLevel("KEEP", "")
        MapLevel("OUTLINE", "Outline")
        ' Only the by-level color flag is set, so elements get color -1 while style and weight
        ' keep their values.
        ChangeRow("OUTLINE").Cells("dgiByLevelColor").Value = True
        ChangeRow("OLD").Cells("dgiDelete").Value = True

        Using closer As New ModalCloser
            Window.btnExecute.PerformClick()
            ' A successful run opens a single modal window, titled 属性変更.
            Assert.Equal({"属性変更"}, closer.Titles)
        End Using

        Assert.Equal("○", Window.dgChangeFile.Rows(0).Cells("dgiResult").Value)
        ' OUTLINE and OLD are gone, Outline with the base's 1|0|2 comes after KEEP, and OUTLINE's
        ' two elements now sit on Outline with color -1.
        Assert.Equal({"level|既定|0|0|0", "level|defpoints|7|0|0", "level|KEEP|2|0|0", "level|Outline|1|0|2",
                      "element|Outline|-1|0|0", "element|Outline|-1|1|3"}, Records(change))
    End Sub

    <Fact>
    Public Sub ErrorResultListsTheFailureAndOpensItsFile()
        Dim change As String = Drawing("change.dgn", ChangeRecords)
        Dim result As New ErrorResult
        ' Takes the files, the layers and one cause for all of them; the grid shows the file name
        ' without its folder.
        result.SetErrorFile(New ArrayList From {change}, New ArrayList From {"OUTLINE"}, "使用中")
        result.Show()
        Assert.Equal({"change.dgn|OUTLINE|使用中"}, result.dgError.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("dgiFileName").Value.ToString & "|" & r.Cells("dgiLayer").Value.ToString & "|" & r.Cells("dgiCause").Value.ToString).ToArray())

        Dim output As New StringWriter
        Dim standardOutput As TextWriter = Console.Out
        ' The open click writes to the console, so output is captured here and restored in Finally
        ' even if the handler throws.
        Console.SetOut(output)
        Try
            ' Invokes the cell click for the open column of the first row, as a click on that cell
            ' would.
            GetType(ErrorResult).GetMethod("dgError_CellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(result, New Object() {result.dgError, New DataGridViewCellEventArgs(result.dgiOpenDgn.Index, 0)})
        Finally
            Console.SetOut(standardOutput)
        End Try
        Assert.Equal("MicroStation: " & change, output.ToString.Trim)

        result.btnClose.PerformClick()
        ' Closing disposes the window, since it was shown with Show, not as a dialog.
        Assert.True(result.IsDisposed)
    End Sub

    <Fact>
    Public Sub VersionShowsTheProgramsTitleAndVersion()
        OpenWindow()
        Window.TabControl1.SelectedTab = Window.tapOption
        Using closer As New ModalCloser
            Window.btnVersion.PerformClick()
            Assert.Equal({"バージョン情報"}, closer.Titles)
            ' Contents joins the texts of the dialog's controls with |, so these checks find the
            ' title and the version in any label.
            Assert.Contains("DrasaRex", closer.Contents(0))
            Assert.Contains(GetType(ChAttr).Assembly.GetName().Version.ToString, closer.Contents(0))
        End Using
    End Sub

    <Fact>
    Public Sub HelpFileStandsNextToTheProgram()
        Dim manual As String = Path.Combine(Global.DrasaRex.My.MyProject.Application.Info.DirectoryPath, "Torisetsu.pdf")
        ' A PDF begins with the characters %PDF, so this checks that a real PDF lies beside the
        ' executable.
        Assert.Equal("%PDF", New String(File.ReadAllText(manual).Take(4).ToArray()))
    End Sub
End Class
