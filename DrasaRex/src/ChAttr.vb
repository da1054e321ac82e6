' Loads the levels of a base drawing and of a set of DGN/DWG/DXF target drawings, lets the user
' map each target level onto a base level or mark it for deletion, then rewrites every listed
' target through MicroStation automation. Each loading step creates its own hidden MicroStation
' instance in the shared MSApp field, reads levels from it and quits it. GetBaseLevelInfo fills
' dgBase and the LevelInfo array, and GetChangeLevelInfo merges level names from whichever file is
' active into dgChange. dgChange_CellValueChanged copies base attributes into a row once its
' target level is chosen. btnExecute_Click then runs purge, create, delete, attribute and rename
' passes on each file in that order, and CheckExecute enables the execute button only while both
' grids have rows.
Imports System.IO
Imports MicroStationDGN

Public Class ChAttr
    Implements IModalDialogEvents

    Const LY_TMPKEY As String = "kentts"
    ''' <summary>
    ''' Levels named by LYDEF_KEY, LY0_KEY or LY_KITEI are never deleted by any pass of
    ''' btnExecute_Click and cannot stay ticked for deletion in dgChange; the deletion checks
    ''' compare defpoints case-insensitively and the other two names exactly.
    ''' </summary>
    Const LYDEF_KEY As String = "defpoints"
    Const LY0_KEY As String = "0"
    Const LY_KITEI As String = "既定"
    ''' <summary>
    ''' Every load, reload and execute handler assigns a new ApplicationClass here and quits it at
    ''' the end, so GetChangeLevelInfo and ReLoadChangeFile work only while a caller has set this
    ''' field and opened a file.
    ''' </summary>
    Private MSApp As MicroStationDGN.Application

    ''' <summary>
    ''' Holds the colour, weight and line style of one base level, keyed by its name.
    ''' </summary>
    Private Structure LevelInfoSTR
        Dim Color As Integer
        Dim Weight As Integer
        Dim LineStyle As String
        Dim Name As String
    End Structure

    ''' <summary>
    ''' Starts as an empty array, so GetUpperBound(0) is -1 and the target-level lookup in
    ''' dgChange_CellValueChanged runs zero times until a base drawing has been read.
    ''' </summary>
    Private LevelInfo() As LevelInfoSTR = New LevelInfoSTR() {}

    ''' <summary>
    ''' Restores the checkbox and TopMost state saved by ChAttr_FormClosing and, if the copied base
    ''' file is still present, reads its levels straight away.
    ''' </summary>
    Private Sub ChAttr_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A blank first entry in both lists lets the user clear a row's target level;
        ' GetBaseLevelInfo re-adds it each time it rebuilds the lists.
        dgiAfter.Items.Add("")
        cboAfter.Items.Add("")

        chkSettingColor.Checked = My.Settings.NotSettingColor
        chkSettingLineStyle.Checked = My.Settings.NotSettingLineStyle
        chkSettingWeight.Checked = My.Settings.NotSettingWeight
        chkNoUseLevelDelete.Checked = My.Settings.NoUseLevelDelete
        Me.TopMost = My.Settings.TopMost
        Me.chkTopMost.Checked = Me.TopMost

        ' The stored path points at the copy kept next to the program by the drop and open
        ' handlers.
        If My.Settings.DefaultBaseFile.Length > 0 Then
            If System.IO.File.Exists(My.Settings.DefaultBaseFile) Then
                ssiMessage.Text = "読み込み中です..."
                ssMain.Refresh()
                Me.GetBaseLevelInfo(My.Settings.DefaultBaseFile)
                ssiMessage.Text = "読み込みが完了しました..."
            End If
        End If
        Call Me.CheckExecute()
    End Sub
    Private Sub ChAttr_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.NotSettingColor = chkSettingColor.Checked
        My.Settings.NotSettingLineStyle = chkSettingLineStyle.Checked
        My.Settings.NotSettingWeight = chkSettingWeight.Checked
        My.Settings.NoUseLevelDelete = chkNoUseLevelDelete.Checked
        My.Settings.TopMost = Me.TopMost
    End Sub
    Private Sub dgBase_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgBase.DragEnter
        ' Any drag is accepted here; dgBase_DragDrop does the extension filtering.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub dgBase_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgBase.DragDrop
        Dim fileName As String = String.Empty
        Dim DefaultFileName As String = String.Empty

        ' Only the first of several dropped files is used as the base drawing.
        fileName = e.Data.GetData(DataFormats.FileDrop)(0).ToString
        If Path.GetExtension(fileName).ToLower <> ".dgn" And _
           Path.GetExtension(fileName).ToLower <> ".dwg" And _
           Path.GetExtension(fileName).ToLower <> ".dxf" Then
            Return
        End If

        ssiMessage.Text = "読み込み中です..."
        ssMain.Refresh()

        ' The stored setting is a full path, so Path.Combine returns it unchanged and the previous
        ' copy is deleted before the new one is made, unless that copy is the file dropped.
        If My.Settings.DefaultBaseFile.Length > 0 And File.Exists(My.Settings.DefaultBaseFile) And My.Settings.DefaultBaseFile <> fileName Then
            File.Delete(Path.Combine(My.Application.Info.DirectoryPath, My.Settings.DefaultBaseFile))
        End If
        DefaultFileName = Path.Combine(My.Application.Info.DirectoryPath, Path.GetFileName(fileName))
        My.Settings.DefaultBaseFile = DefaultFileName
        ' The base file is copied next to the program so it can be reloaded on start even if the
        ' original moves; its levels are still read from the original here. A file that already
        ' stands there is not copied onto itself.
        If fileName <> DefaultFileName Then
            FileCopy(fileName, DefaultFileName)
        End If

        ' CheckExecute must follow the load, because the execute button depends on dgBase having
        ' rows.
        Call Me.GetBaseLevelInfo(fileName)
        Call Me.CheckExecute()
        ssiMessage.Text = "読み込みが完了しました..."
    End Sub

    Private Sub tsiOpenBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiOpenBase.Click
        Dim DefaultFileName As String = String.Empty

        If OFDDGN.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return
        End If
        ssiMessage.Text = "読み込み中です..."
        ssMain.Refresh()
        If My.Settings.DefaultBaseFile.Length > 0 And File.Exists(My.Settings.DefaultBaseFile) And My.Settings.DefaultBaseFile <> OFDDGN.FileName Then
            File.Delete(Path.Combine(My.Application.Info.DirectoryPath, My.Settings.DefaultBaseFile))
        End If
        DefaultFileName = Path.Combine(My.Application.Info.DirectoryPath, Path.GetFileName(OFDDGN.FileName))
        My.Settings.DefaultBaseFile = DefaultFileName
        If OFDDGN.FileName <> DefaultFileName Then
            FileCopy(OFDDGN.FileName, DefaultFileName)
        End If

        Call Me.GetBaseLevelInfo(OFDDGN.FileName)
        Call Me.CheckExecute()
        ssiMessage.Text = "読み込みが完了しました..."
    End Sub

    ''' <summary>
    ''' Opens fileName in a hidden MicroStation instance and replaces dgBase, LevelInfo and the
    ''' target-level choices with its levels, leaving out defpoints and "0". LevelInfo entries are
    ''' later found by name, so sorting the grid afterwards does not break the lookups in
    ''' dgChange_CellValueChanged.
    ''' </summary>
    Private Sub GetBaseLevelInfo(ByVal fileName As String)
        Dim myLevel As Level
        Dim myLevels As Levels

        Dim i As Integer = 0

        MSApp = New MicroStationDGN.ApplicationClass
        MSApp.Visible = False
        MSApp.OpenDesignFile(fileName)
        ' Clears rows from any earlier base file before the new levels are added.
        dgBase.RowCount = 0

        myLevels = MSApp.ActiveDesignFile.Levels
        dgiAfter.Items.Clear()
        cboAfter.Items.Clear()
        dgiAfter.Items.Add("")
        cboAfter.Items.Add("")

        ssiProgress.Value = 0
        ssiProgress.Maximum = myLevels.Count
        ssiProgress.Visible = True
        ' A slot is reserved for every level in the file, but only kept levels are written, so i
        ' lags the loop by the number of skipped names.
        ReDim Preserve LevelInfo(myLevels.Count - 1)
        For Each myLevel In myLevels
            ssiProgress.Value += 1
            If myLevel.Name = LYDEF_KEY Or myLevel.Name = LY0_KEY Then
                Continue For
            End If
            ' i counts kept levels only, so it always equals the new last row; if "0" comes first
            ' it is skipped and the next level lands in row 0.
            dgBase.RowCount += 1

            LevelInfo(i).Name = myLevel.Name
            LevelInfo(i).Color = myLevel.ElementColor
            LevelInfo(i).LineStyle = myLevel.ElementLineStyle.Name
            LevelInfo(i).Weight = myLevel.ElementLineWeight

            dgBase.Item("dgiLevel", i).Value = myLevel.Name
            dgBase.Item("dgiColor", i).Value = myLevel.ElementColor
            dgBase.Item("dgiLineStyle", i).Value = myLevel.ElementLineStyle.Name
            dgBase.Item("dgiWeight", i).Value = myLevel.ElementLineWeight
            dgiAfter.Items.Add(myLevel.Name)
            cboAfter.Items.Add(myLevel.Name)

            i += 1
        Next
        ' Only the grid is sorted; LevelInfo keeps file order.
        dgBase.Sort(dgiLevel, System.ComponentModel.ListSortDirection.Ascending)

        dgiAfter.Sorted = True
        cboAfter.Sorted = True
        ssiProgress.Visible = False
        ' MicroStation is quit once the levels are copied, so later steps must start their own
        ' instance.
        MSApp.Quit()
    End Sub

    Private Sub tsiDeleteBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiDeleteBase.Click
        ' Only the grid rows are cleared; LevelInfo and the target-level lists keep the previous
        ' base levels.
        dgBase.RowCount = 0
    End Sub

    Private Sub dgChangeFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgChangeFile.DragEnter, dgChange.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    ''' <summary>
    ''' Handles drops on both the file grid and the level grid, and appends to what is already
    ''' listed, so level names accumulate across drops.
    ''' </summary>
    Private Sub dgChangeFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles dgChangeFile.DragDrop, dgChange.DragDrop
        Dim numLoop As Integer = 0
        Dim rowIndex As Integer = 0

        ssiMessage.Text = "読み込み中です..."
        ssMain.Refresh()

        ' A single hidden instance serves every dropped file; OpenDesignFile makes each one in
        ' turn the active design file that GetChangeLevelInfo reads.
        MSApp = New MicroStationDGN.ApplicationClass
        MSApp.Visible = False
        Dim fileList() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ssiProgress.Value = 0
        ssiProgress.Maximum = fileList.GetLength(0)
        ssiProgress.Visible = True
        ' The progress maximum counts every dropped file, including those skipped for their
        ' extension.
        For numLoop = 0 To fileList.GetUpperBound(0)
            ssiProgress.Value += 1
            ssMain.Refresh()
            If Path.GetExtension(fileList(numLoop)).ToLower <> ".dgn" And _
               Path.GetExtension(fileList(numLoop)).ToLower <> ".dwg" And _
               Path.GetExtension(fileList(numLoop)).ToLower <> ".dxf" Then
                Continue For
            End If

            dgChangeFile.RowCount += 1
            rowIndex = dgChangeFile.RowCount - 1
            dgChangeFile.Item("dgiFileName", rowIndex).Value = Path.GetFileName(fileList(numLoop))
            dgChangeFile.Item("dgiFilePath", rowIndex).Value = fileList(numLoop)
            MSApp.OpenDesignFile(fileList(numLoop))
            Call Me.GetChangeLevelInfo()
        Next
        ' Sorting by the level name keeps merged names from several files in one alphabetical
        ' list.
        dgChange.Sort(dgiBefore, System.ComponentModel.ListSortDirection.Ascending)
        ssiProgress.Value = ssiProgress.Maximum
        MSApp.Quit()
        ' Newly added unused rows are hidden again if the hide option is on.
        Call Me.ShowNotUseLayer()
        Call Me.CheckExecute()
        ssiMessage.Text = "読み込みが完了しました..."
        ssiProgress.Visible = False
    End Sub

    Private Sub tsiOpenChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsOpenChange.Click
        Dim fileName As String = String.Empty
        Dim rowIndex As Integer = 0

        ' The open dialog is shared with the base picker, which expects a single file, so
        ' multiselect is switched on only for this call.
        OFDDGN.Multiselect = True
        If OFDDGN.ShowDialog <> Windows.Forms.DialogResult.OK Then
            Return
        End If
        ssiProgress.Value = 0
        ssiProgress.Maximum = OFDDGN.FileNames.Length
        ssiProgress.Visible = True
        ssiMessage.Text = "読み込み中です..."
        ssMain.Refresh()
        MSApp = New MicroStationDGN.ApplicationClass
        MSApp.Visible = False
        ' New rows follow any files already listed.
        rowIndex = Me.dgChangeFile.RowCount
        For Each fileName In OFDDGN.FileNames
            ssiProgress.Value += 1
            ssMain.Refresh()
            dgChangeFile.RowCount += 1
            dgChangeFile.Item("dgiFileName", rowIndex).Value = Path.GetFileName(fileName)
            dgChangeFile.Item("dgiFilePath", rowIndex).Value = fileName
            MSApp.OpenDesignFile(fileName)
            Call Me.GetChangeLevelInfo()
            rowIndex += 1
        Next
        dgChange.Sort(dgiBefore, System.ComponentModel.ListSortDirection.Ascending)
        ssiProgress.Value = ssiProgress.Maximum
        MSApp.Quit()
        OFDDGN.Multiselect = False
        ssiMessage.Text = "読み込みが完了しました..."
        tapChange.Select()

        Call Me.ShowNotUseLayer()
        Call Me.CheckExecute()
        ssiProgress.Visible = False
    End Sub

    ''' <summary>
    ''' Adds a dgChange row for each level of the active design file whose name is not already
    ''' listed, skipping defpoints; MSApp must already have a file open. Duplicates are matched by
    ''' exact name, so the in-use flag shown comes from the first file that contributed that name.
    ''' </summary>
    Private Sub GetChangeLevelInfo()
        Dim myLevel As Level
        Dim myLevels As Levels
        Dim bolAddLayer As Boolean = True

        Dim i As Integer = 0

        myLevels = MSApp.ActiveDesignFile.Levels

        For Each myLevel In myLevels
            If myLevel.Name = LYDEF_KEY Then
                Continue For
            End If

            bolAddLayer = True
            ' When no row matches, the For loop leaves i equal to the old row count; with 3 rows i
            ' ends at 3, which is the index of the row added next.
            For i = 0 To dgChange.RowCount - 1
                If dgChange.Item("dgiBefore", i).Value.ToString = myLevel.Name Then
                    bolAddLayer = False
                    Exit For
                End If
            Next
            If bolAddLayer Then
                dgChange.RowCount += 1
                dgChange.Item("dgiBefore", i).Value = myLevel.Name
                dgChange.Item("dgiInUse", i).Value = myLevel.IsInUse
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reacts to edits of the target-level and delete columns and applies the same outcome to every
    ''' selected row. Writing the attribute cells raises this handler again for those columns, which
    ''' match neither case.
    ''' </summary>
    Private Sub dgChange_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgChange.CellValueChanged
        Dim i As Integer = 0
        Dim r As DialogResult

        ' Returns only when both indices are zero or below.
        If e.RowIndex <= 0 And e.ColumnIndex <= 0 Then
            Return
        End If

        ' 選択行をすべてチェックをつける
        For Each Row As DataGridViewRow In dgChange.SelectedRows
            ' The 削除 check needs no base level, so it runs once even before a base drawing is loaded.
            For i = 0 To If(e.ColumnIndex = dgiDelete.Index, 0, LevelInfo.GetUpperBound(0))
                Select Case e.ColumnIndex
                    Case dgiAfter.Index
                        ' Finds the base level whose name matches the chosen target level; the
                        ' attributes in that LevelInfo entry become the row's new values.
                        If Not Row.Cells("dgiAfter").Value Is Nothing AndAlso LevelInfo(i).Name = Row.Cells("dgiAfter").Value.ToString Then
                            ' Renaming a "0" or 既定 level needs confirmation; OK keeps the target
                            ' and copies the attributes, Cancel clears the choice.
                            If Row.Cells("dgiBefore").Value.ToString = LY0_KEY Or Row.Cells("dgiBefore").Value.ToString = LY_KITEI Then
                                r = MessageBox.Show("レイヤ「" & Row.Cells("dgiBefore").Value.ToString & "」は名前の変更ができません。" & vbCrLf & _
                                                    "属性値のみ変更しますか?", "確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
                                If r <> Windows.Forms.DialogResult.OK Then
                                    ' Clearing the target raises this handler once more with a
                                    ' Nothing value, which skips the match and blanks the
                                    ' attribute cells.
                                    Row.Cells("dgiAfter").Value = Nothing
                                    Row.Cells("dgiAfterColor").Value = ""
                                    Row.Cells("dgiAfterLineStyle").Value = ""
                                    Row.Cells("dgiAfterWeight").Value = ""
                                    Exit For
                                End If
                            End If
                            Row.Cells("dgiAfterColor").Value = LevelInfo(i).Color
                            Row.Cells("dgiAfterLineStyle").Value = LevelInfo(i).LineStyle
                            Row.Cells("dgiAfterWeight").Value = LevelInfo(i).Weight
                            Exit For
                        End If
                        ' Each non-matching base entry blanks the attributes, so they remain
                        ' filled only when a match ends the loop with Exit For.
                        Row.Cells("dgiAfterColor").Value = ""
                        Row.Cells("dgiAfterLineStyle").Value = ""
                        Row.Cells("dgiAfterWeight").Value = ""
                    Case dgiDelete.Index
                        ' "0", 既定 and defpoints (any case) can never be marked for deletion.
                        ' Mono raises CellValueChanged again for the same value: an unticked row is left alone.
                        If Not CBool(Row.Cells("dgiDelete").Value) Then Exit Select
                        If Row.Cells("dgiBefore").Value.ToString() = LY0_KEY Or Row.Cells("dgiBefore").Value.ToString() = LY_KITEI Then
                            Row.Cells("dgiDelete").Value = False
                        ElseIf Row.Cells("dgiBefore").Value.ToString().ToLower() = LYDEF_KEY Then
                            Row.Cells("dgiDelete").Value = False
                        End If
                End Select
            Next
        Next
    End Sub

    Private Sub cboAfter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAfter.SelectedIndexChanged
        ' 選択行をすべてチェックをつける
        For Each Row As DataGridViewRow In dgChange.SelectedRows
            ' Writing the cell raises dgChange_CellValueChanged, which fills in the base
            ' attributes for each selected row.
            Row.Cells("dgiAfter").Value = cboAfter.Text
        Next
    End Sub

    Private Sub tsiAllCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiAllCreate.Click
        ' すべてチェックをつける場合
        For Each row As DataGridViewRow In dgBase.Rows
            ' Sets or clears the creation tick on every base row to match the menu item's checked
            ' state.
            row.Cells("dgiCreating").Value = tsiAllCreate.Checked
        Next
    End Sub

    '==========================================================================
    ' 処理実行
    '==========================================================================
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim lvlInfo As New LevelInfoSTR
        Dim errFileArray As New ArrayList
        Dim errLevelArray As New ArrayList

        Dim datDgn As DesignFile
        Dim elemEnum As ElementEnumerator
        Dim editLevel As FUEditLevel

        Dim rowChangeFile As DataGridViewRow
        Dim rowBase As DataGridViewRow
        Dim rowChange As DataGridViewRow

        Dim myLevel As Level
        Dim bolError As Boolean
        Dim rowError As ErrorResult

        Dim InUseLevel As ArrayList
        Dim numLoop As Integer = 0

        bolError = False

        ssiProgress.Value = 0
        ssiProgress.Maximum = dgChangeFile.RowCount
        ssiProgress.Visible = True
        ssiMessage.Text = "処理中です..."
        ssMain.Refresh()
        MSApp = New MicroStationDGN.ApplicationClass
        ' With this form registered, OnDialogOpened answers Yes to each modal dialog MicroStation
        ' opens during processing.
        MSApp.AddModalDialogEventsHandler(Me)
        MSApp.Visible = True
        editLevel = New FUEditLevel(MSApp)

        ' 削除設定がされているレイヤは実行しない
        For Each rowChange In dgChange.Rows
            If CBool(rowChange.Cells("dgiDelete").Value) Then
                rowChange.Cells("dgiAfter").Value = Nothing
                rowChange.Cells("dgiAfterColor").Value = ""
                rowChange.Cells("dgiAfterLineStyle").Value = ""
                rowChange.Cells("dgiAfterWeight").Value = ""
            End If
        Next
        dgChange.Refresh()

        ' 一度実行したファイルは処理を行わない
        For Each rowChangeFile In dgChangeFile.Rows
            If rowChangeFile.Cells("dgiResult").Value Is Nothing Then
                Continue For
            End If
            If rowChangeFile.Cells("dgiResult").Value.ToString.Length > 0 Then
                MessageBox.Show("一度実行したファイルは処理を行いませんのでご注意ください。", "注意", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit For
            End If
        Next

        ' A file whose result cell holds any text, a success or a failure mark, is skipped on
        ' every later run.
        For Each rowChangeFile In dgChangeFile.Rows
            Try
                InUseLevel = New ArrayList
                ssiProgress.Value += 1
                If Not rowChangeFile.Cells("dgiResult").Value Is Nothing Then
                    If rowChangeFile.Cells("dgiResult").Value.ToString.Length > 0 Then
                        Continue For
                    End If
                End If

                ' The instance is shown while the first file opens and then hidden for the rest of
                ' the work.
                datDgn = MSApp.OpenDesignFile(rowChangeFile.Cells("dgiFilePath").Value.ToString)
                MSApp.Visible = False

                'レイヤの削除
                If chkNoUseLevelDelete.Checked Then
                    ' Levels is indexed from 1 and shrinks on each delete, so numLoop advances
                    ' only past kept levels; with five levels and level 2 deleted, the next check
                    ' is again at index 2, now the former third level.
                    numLoop = 1
                    Do While numLoop <= datDgn.Levels.Count
                        myLevel = datDgn.Levels.Item(numLoop)
                        If Not myLevel.IsInUse Then
                            ' A level is purged only when it is unused both in the file and in the
                            ' active model, and is not one of the reserved names.
                            If myLevel.IsInUseWithinModel(MSApp.ActiveModelReference) Then
                                GoTo continue_do
                            Else
                                If myLevel.Name = LY0_KEY Then
                                    GoTo continue_do
                                ElseIf myLevel.Name = LY_KITEI Then
                                    GoTo continue_do
                                ElseIf myLevel.Name.ToLower = LYDEF_KEY Then
                                    GoTo continue_do
                                End If
                            End If
                        Else
                            GoTo continue_do
                        End If
                        datDgn.DeleteLevel(myLevel)
                        datDgn.Levels.Rewrite()
                        Continue Do
continue_do:
                        numLoop += 1
                    Loop
                End If

                datDgn.Save()
                'レイヤの新規作成
                For Each rowBase In dgBase.Rows
                    If CBool(rowBase.Cells("dgiCreating").Value) Then
                        ' 色設定
                        If chkSettingColor.Checked = True Then
                            lvlInfo.Color = CType(rowBase.Cells("dgiColor").Value, Integer)
                        Else
                            lvlInfo.Color = -1
                        End If
                        ' 線種設定
                        If chkSettingLineStyle.Checked = True Then
                            lvlInfo.LineStyle = rowBase.Cells("dgiLineStyle").Value.ToString
                        Else
                            lvlInfo.LineStyle = String.Empty
                        End If
                        ' 線幅設定
                        If chkSettingWeight.Checked = True Then
                            lvlInfo.Weight = CType(rowBase.Cells("dgiWeight").Value, Integer)
                        Else
                            lvlInfo.Weight = -1
                        End If

                        ' レイヤが0または既定ならば
                        If rowBase.Cells("dgiLevel").Value.ToString() = LY0_KEY Or _
                           rowBase.Cells("dgiLevel").Value.ToString() = LY_KITEI Then

                            editLevel.EditLevel(rowBase.Cells("dgiLevel").Value.ToString, _
                                                String.Empty, lvlInfo.Color, lvlInfo.LineStyle, lvlInfo.Weight)

                            ' レイヤ新規作成は失敗する
                        ElseIf datDgn.Levels.Find(rowBase.Cells("dgiLevel").Value.ToString) IsNot Nothing Then
                            editLevel.EditLevel(rowBase.Cells("dgiLevel").Value.ToString, _
                                                String.Empty, lvlInfo.Color, lvlInfo.LineStyle, lvlInfo.Weight)
                        Else
                            editLevel.CreateLevel(rowBase.Cells("dgiLevel").Value.ToString, _
                                                  lvlInfo.Color, lvlInfo.LineStyle, lvlInfo.Weight)
                        End If

                    End If
                Next

                'レイヤの消し込み
                For Each rowChange In dgChange.Rows
                    If Not CType(rowChange.Cells("dgiDelete").Value, Boolean) Then
                        Continue For
                    End If

                    myLevel = datDgn.Levels.Find(rowChange.Cells("dgiBefore").Value.ToString)
                    If myLevel Is Nothing Then
                        Continue For
                    End If

                    ' A level still holding elements is deleted only if its elements are removed
                    ' first; otherwise it is recorded as a failure and left alone.
                    If myLevel.IsInUse And myLevel.IsInUseWithinModel(MSApp.ActiveModelReference) Then
                        If chkDeleteObject.Checked Then
                            editLevel.DeleteObjectByLevel(rowChange.Cells("dgiBefore").Value.ToString)
                        Else
                            errFileArray.Add(rowChangeFile.Cells("dgiFilePath").Value.ToString)
                            errLevelArray.Add(rowChange.Cells("dgiBefore").Value.ToString)
                            Continue For
                        End If
                    End If

                    ' Reserved names are never deleted here, even after their elements were
                    ' removed above.
                    If rowChange.Cells("dgiBefore").Value.ToString = LY0_KEY Then
                        Continue For
                    ElseIf rowChange.Cells("dgiBefore").Value.ToString = LY_KITEI Then
                        Continue For
                    End If
                    If rowChange.Cells("dgiBefore").Value.ToString.ToLower = LYDEF_KEY Then
                        Continue For
                    Else
                        datDgn.DeleteLevel(myLevel)
                        datDgn.Levels.Rewrite()
                    End If

                    ' A level that can still be found after DeleteLevel and Rewrite is reported as
                    ' a failure.
                    myLevel = datDgn.Levels.Find(rowChange.Cells("dgiBefore").Value.ToString)
                    If myLevel IsNot Nothing Then
                        errFileArray.Add(rowChangeFile.Cells("dgiFilePath").Value.ToString)
                        errLevelArray.Add(rowChange.Cells("dgiBefore").Value.ToString)
                    End If
                Next
                datDgn.Save()

                'レイヤ色変更
                For Each rowChange In dgChange.Rows
                    If rowChange.Cells("dgiAfter").Value Is Nothing OrElse rowChange.Cells("dgiAfter").Value.ToString.Length = 0 Then
                        Continue For
                    End If

                    ' Rows whose source level is absent from this file are skipped, so one mapping
                    ' list can serve files with different level sets.
                    myLevel = datDgn.Levels.Find(rowChange.Cells("dgiBefore").Value.ToString)
                    If myLevel Is Nothing Then
                        Continue For
                    End If

                    ' 色設定
                    If chkSettingColor.Checked = True Then
                        lvlInfo.Color = CType(rowChange.Cells("dgiAfterColor").Value, Integer)
                    Else
                        lvlInfo.Color = -1
                    End If
                    ' 線種設定
                    If chkSettingLineStyle.Checked = True Then
                        lvlInfo.LineStyle = rowChange.Cells("dgiAfterLineStyle").Value.ToString
                    Else
                        lvlInfo.LineStyle = String.Empty
                    End If
                    ' 線幅設定
                    If chkSettingWeight.Checked = True Then
                        lvlInfo.Weight = CType(rowChange.Cells("dgiAfterWeight").Value, Integer)
                    Else
                        lvlInfo.Weight = -1
                    End If

                    ' When the target is a reserved name, the source level's attributes are edited
                    ' instead of the target's.
                    If rowChange.Cells("dgiAfter").Value.ToString() = LY0_KEY Or _
                       rowChange.Cells("dgiAfter").Value.ToString() = LY_KITEI OrElse _
                       rowChange.Cells("dgiAfter").Value.ToString().ToLower = LYDEF_KEY Then

                        editLevel.EditLevel(rowChange.Cells("dgiBefore").Value.ToString, _
                                            String.Empty, lvlInfo.Color, lvlInfo.LineStyle, lvlInfo.Weight)
                    ElseIf datDgn.Levels.Find(rowChange.Cells("dgiAfter").Value.ToString) IsNot Nothing Then
                        editLevel.EditLevel(rowChange.Cells("dgiAfter").Value.ToString, _
                                            String.Empty, lvlInfo.Color, lvlInfo.LineStyle, lvlInfo.Weight)
                    Else
                        editLevel.CreateLevel(rowChange.Cells("dgiAfter").Value.ToString, _
                                              lvlInfo.Color, lvlInfo.LineStyle, lvlInfo.Weight)
                    End If
                Next
                'レイヤ名変更
                For Each rowChange In dgChange.Rows
                    If rowChange.Cells("dgiAfter").Value Is Nothing OrElse rowChange.Cells("dgiAfter").Value.ToString.Length = 0 Then
                        Continue For
                    End If

                    myLevel = datDgn.Levels.Find(rowChange.Cells("dgiBefore").Value.ToString)
                    ' A row whose target equals its source needs no move, and only its attributes
                    ' change.
                    If myLevel Is Nothing Or rowChange.Cells("dgiBefore").Value.ToString = rowChange.Cells("dgiAfter").Value.ToString Then
                        Continue For
                    End If

                    elemEnum = editLevel.SelectByLevel(myLevel.Name)
                    editLevel.ChangeElemLevel(elemEnum, rowChange.Cells("dgiAfter").Value.ToString, _
                                              CType(rowChange.Cells("dgiByLevelColor").Value, Boolean), _
                                              CType(rowChange.Cells("dgiByLevelLineStyle").Value, Boolean), _
                                              CType(rowChange.Cells("dgiByLevelWeight").Value, Boolean))

                    ' A level still in use after the move is queued in InUseLevel for another try
                    ' once the file has been saved and reopened.
                    If myLevel.IsInUse And myLevel.IsInUseWithinModel(MSApp.ActiveModelReference) Then
                        InUseLevel.Add(myLevel.Name)
                    Else
                        datDgn.Save()
                        If myLevel.Name = LY0_KEY Then
                            Continue For
                        ElseIf myLevel.Name = LY_KITEI Then
                            Continue For
                        ElseIf myLevel.Name.ToLower = LYDEF_KEY Then
                            Continue For
                        Else
                            ' The level is looked up again by name after the save rather than
                            ' reusing myLevel.
                            datDgn.DeleteLevel(datDgn.Levels.Item(myLevel.Name))
                            datDgn.Levels.Rewrite()
                        End If
                    End If
                Next
                datDgn.Save()

                ' Levels that were still in use after their elements were moved are retried here:
                ' the file is reopened from the copy saved above, and any level that stays in use
                ' after DeleteLevel is reported as a failure.
                If InUseLevel.Count > 0 Then
                    MSApp.ActiveDesignFile.Close()
                    MSApp.OpenDesignFile(rowChangeFile.Cells("dgiFilePath").Value.ToString)
                    For numLoop = 0 To InUseLevel.Count - 1
                        myLevel = MSApp.ActiveDesignFile.Levels.Item(InUseLevel(numLoop))
                        MSApp.ActiveDesignFile.DeleteLevel(myLevel)
                        MSApp.ActiveDesignFile.Levels.Rewrite()
                        If myLevel.IsInUse Then
                            errFileArray.Add(rowChangeFile.Cells("dgiFilePath").Value.ToString)
                            errLevelArray.Add(myLevel.Name)
                        End If
                    Next
                End If
                ' Every file but the last listed row is closed here; the last stays active until
                ' MicroStation is quit.
                If rowChangeFile.Index < (dgChangeFile.RowCount - 1) Then
                    MSApp.ActiveDesignFile.Close()
                End If

                ' The success mark makes later runs skip this file.
                rowChangeFile.Cells("dgiResult").Value = "○"
            Catch ex As Exception
                ' The first failing file stops the whole run: it is marked with a failure mark and
                ' the loop jumps to end_sub, leaving later files untouched.
                MessageBox.Show(ex.Message & vbCrLf & "ファイル:" & rowChangeFile.Cells("dgiFilePath").Value.ToString, _
                                "エラー", MessageBoxButtons.OK)
                rowChangeFile.Cells("dgiResult").Value = "×"
                ssiMessage.Text = "処理を中止しました"
                bolError = True
                GoTo end_sub
            End Try
        Next
end_sub:
        Me.TopMost = False
        ' Only the success path shows MicroStation, removes the dialog handler and quits it.
        If bolError = False Then
            MSApp.Visible = True
            MSApp.RemoveModalDialogEventsHandler(Me)
            MSApp.Quit()
            MessageBox.Show("終了しました", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ssiMessage.Text = "完了しました"
        End If
        Me.TopMost = chkTopMost.Checked
        ' Errors gathered before a stop are still shown, so partial results are reported even
        ' after a failure.
        If errFileArray.Count > 0 Then
            rowError = New ErrorResult
            rowError.SetErrorFile(errFileArray, errLevelArray, "レイヤ削除に失敗。使用中だった等の理由が考えられます。")
            rowError.ShowDialog()
        End If
        ssiProgress.Visible = False
    End Sub

    ''' <summary>
    ''' Rebuilds dgChange from every listed file using the MSApp instance the caller created.
    ''' Clearing the rows first discards any target levels and delete ticks chosen earlier.
    ''' </summary>
    Private Sub ReLoadChangeFile()
        Dim row As DataGridViewRow

        MSApp.Visible = False
        dgChange.RowCount = 0
        For Each row In dgChangeFile.Rows
            MSApp.OpenDesignFile(row.Cells("dgiFilePath").Value.ToString)
            Call Me.GetChangeLevelInfo()
        Next
        Call Me.ShowNotUseLayer()
        Call Me.CheckExecute()
    End Sub

    Private Sub tsiReLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiReLoad.Click
        ssiMessage.Text = "処理中です..."
        ssMain.Refresh()

        ' ReLoadChangeFile needs this instance and does not quit it, so the quit stays here.
        MSApp = New MicroStationDGN.ApplicationClass
        ' ファイル読み込み中
        Call Me.ReLoadChangeFile()

        MSApp.Quit()
        ssiMessage.Text = "完了しました"
    End Sub

    Private Sub tsiClearChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiClearChange.Click
        ' Only the file list is cleared; dgChange keeps its level rows.
        dgChangeFile.RowCount = 0
    End Sub

    Private Sub chkTopMost_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTopMost.CheckedChanged
        Me.TopMost = chkTopMost.Checked
    End Sub

    Private Sub CheckExecute()
        ' Execution needs at least one base level and at least one target file.
        If dgBase.RowCount <= 0 Or dgChangeFile.RowCount <= 0 Then
            btnExecute.Enabled = False
        Else
            btnExecute.Enabled = True
        End If
    End Sub

    Private Sub tsiByLevelColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiByLevelColor.Click
        ' すべてByLevel設定
        For Each row As DataGridViewRow In dgChange.Rows
            ' Sets every row, hidden ones included, to the menu item's checked state.
            row.Cells("dgiByLevelColor").Value = tsiByLevelColor.Checked
        Next
    End Sub

    Private Sub tsiByLevelLineStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiByLevelLineStyle.Click
        ' すべてByLevel設定
        For Each row As DataGridViewRow In dgChange.Rows
            row.Cells("dgiByLevelLineStyle").Value = tsiByLevelLineStyle.Checked
        Next
    End Sub

    Private Sub tsiByLevelWeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsiByLevelWeight.Click
        ' すべてByLevel設定
        For Each row As DataGridViewRow In dgChange.Rows
            row.Cells("dgiByLevelWeight").Value = tsiByLevelWeight.Checked
        Next
    End Sub

    Public Sub OnDialogClosed(ByVal DialogBoxName As String, ByVal DialogResult As MicroStationDGN.MsdDialogBoxResult) Implements MicroStationDGN.IModalDialogEvents.OnDialogClosed

    End Sub

    ''' <summary>
    ''' Each MicroStation modal dialog opened while this handler is registered is answered Yes, so
    ''' batch processing does not wait for input.
    ''' </summary>
    Public Sub OnDialogOpened(ByVal DialogBoxName As String, ByRef DialogResult As MicroStationDGN.MsdDialogBoxResult) Implements MicroStationDGN.IModalDialogEvents.OnDialogOpened
        DialogResult = MsdDialogBoxResult.msdDialogBoxResultYes
    End Sub

    Private Sub Help_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsiHelpBase.Click, tsiHelpChangeFile.Click, tsiHelpChange.Click
        Try
            ' The manual is expected beside the program; any failure to start it shows the
            ' exception text.
            Process.Start(Path.Combine(My.Application.Info.DirectoryPath, "Torisetsu.pdf"))
        Catch ex1 As Exception
            MessageBox.Show(ex1.ToString)
        End Try
    End Sub

    Private Sub btnVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVersion.Click
        ' TopMost is turned off for the modal dialog and then restored from the checkbox.
        Me.TopMost = False
        My.Forms.Version.ShowDialog()
        Me.TopMost = chkTopMost.Checked
    End Sub

    Private Sub chkHideNotUse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideNotUse.CheckedChanged
        Call Me.ShowNotUseLayer()
    End Sub

    ''' <summary>
    ''' In-use rows are always left visible; a row with no in-use value counts as unused, since
    ''' CBool(Nothing) is False.
    ''' </summary>
    Private Sub ShowNotUseLayer()
        For Each row As DataGridViewRow In dgChange.Rows
            If Not CBool(row.Cells("dgiInUse").Value) Then
                row.Visible = Not chkHideNotUse.Checked
            End If
        Next
    End Sub

    Private Sub chkNoUseLevelDelete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoUseLevelDelete.CheckedChanged
        ' Unticking the purge option also unticks the hide option, whose handler then shows the
        ' unused rows again.
        If Not (chkNoUseLevelDelete.Checked) Then
            chkHideNotUse.Checked = False
            chkHideNotUse.Enabled = False
        Else
            chkHideNotUse.Enabled = True
        End If
    End Sub
End Class
