Imports MicroStationDGN

''' <summary>The rules that the jobs rest on: FUEditLevel's level work and the branches of 実行.</summary>
Public Class RuleTests
    Inherits TestWindow

    ''' <summary>
    ''' One application object per test instance; the drawing each test edits is opened on it.
    ''' </summary>
    Private ReadOnly MicroStation As New ApplicationClass

    Private Function EditLevelOn(ByVal fileName As String) As FUEditLevel
        ' Opening comes first, so FUEditLevel is built with the drawing already active, the same
        ' file later saved through ActiveDesignFile.
        MicroStation.OpenDesignFile(fileName)
        Return New FUEditLevel(MicroStation)
    End Function

    <Fact>
    Public Sub CreateAndEditLeaveAnAttributeAloneForNegativeOrEmptyValues()
        Dim fileName As String = Drawing("d.dgn", "level|A|1|2|3", "level|B|1|2|3")
        Dim editLevel As FUEditLevel = EditLevelOn(fileName)

        ' For a new level, -1 and an empty style leave the attribute at 0, so C gets 0|0|0 while D
        ' takes 4|5|6.
        editLevel.CreateLevel("C", -1, "", -1)
        editLevel.CreateLevel("D", 4, "5", 6)
        ' An empty new name, -1 and an empty style change nothing on A; on B every value applies,
        ' renaming it B2 in place.
        editLevel.EditLevel("A", "", -1, "", -1)
        editLevel.EditLevel("B", "B2", 7, "8", 9)

        ' The file is read with no Save call between, so these edits are expected in it at once.
        Assert.Equal({"level|A|1|2|3", "level|B2|7|8|9", "level|C|0|0|0", "level|D|4|5|6"}, Records(fileName))
    End Sub

    <Fact>
    Public Sub ChangeElemLevelMovesEveryElementAndSetsOnlyTheFlaggedByLevelValues()
        Dim fileName As String = Drawing("d.dgn", "level|A|1|0|0", "level|B|2|0|0", "level|C|3|0|0",
                                         "element|A|1|1|1", "element|B|2|2|2", "element|A|1|3|3", "element|C|3|3|3")
        Dim editLevel As FUEditLevel = EditLevelOn(fileName)

        ' The flags are color, line style and weight: with color and weight set, both A elements
        ' move to B with -1 there and keep styles 1 and 3, while B's and C's own elements stay.
        editLevel.ChangeElemLevel(editLevel.SelectByLevel("A"), "B", True, False, True)
        Assert.Equal({"element|B|-1|1|-1", "element|B|2|2|2", "element|B|-1|3|-1", "element|C|3|3|3"}, Records(fileName).Skip(3).ToArray())
        editLevel.ChangeElemLevel(editLevel.SelectByLevel("C"), "A", False, True, False)
        ' A by-level line style is written as ByLevel rather than -1, while color and weight keep
        ' 3.
        Assert.Equal("element|A|3|ByLevel|3", Records(fileName).Last())

        ' All three elements on B go, the two moved there included, while level B itself stays.
        editLevel.DeleteObjectByLevel("B")
        MicroStation.ActiveDesignFile.Save()
        Assert.Equal({"level|A|1|0|0", "level|B|2|0|0", "level|C|3|0|0", "element|A|3|ByLevel|3"}, Records(fileName))
    End Sub

    <Fact>
    Public Sub ExecuteSkipsADoneFileAndStopsAtTheFirstFailingFile()
        ' The base holds only A, so nothing maps; deleting OLD is the one change asked for.
        Global.DrasaRex.My.MySettings.Default.DefaultBaseFile = Drawing("base.dgn", "level|A|1|0|0")
        Dim done As String = Drawing("done.dgn", "level|既定|0|0|0", "level|OLD|0|0|0")
        Dim failing As String = Drawing("failing.dgn", "level|既定|0|0|0", "level|OLD|0|0|0")
        Dim waiting As String = Drawing("waiting.dgn", "level|既定|0|0|0", "level|OLD|0|0|0")
        OpenWindow()
        Drop("dgChangeFile_DragDrop", done, failing, waiting)
        ' A ○ marks done.dgn as finished, so Execute skips it and its OLD level stays.
        Window.dgChangeFile.Rows(0).Cells("dgiResult").Value = "○"
        ChangeRow("OLD").Cells("dgiDelete").Value = True
        ' Overwriting failing.dgn after it was listed makes its processing fail.
        File.WriteAllText(failing, "not a drawing")

        Using closer As New ModalCloser
            Window.btnExecute.PerformClick()
            Assert.Equal({"注意", "エラー"}, closer.Titles)
        End Using

        ' The run stops at the failing file: it gets ×, and waiting.dgn is neither processed nor
        ' marked.
        Assert.Equal({"○", "×", ""}, Column(Window.dgChangeFile, "dgiResult"))
        Assert.Equal({"level|既定|0|0|0", "level|OLD|0|0|0"}, Records(done))
        Assert.Equal({"level|既定|0|0|0", "level|OLD|0|0|0"}, Records(waiting))
    End Sub

    <Fact>
    Public Sub LevelInUseTickedDeleteGoesWithItsElementsOnlyWithTheOption()
        ' Each pass opens and closes its own window, since Dispose closes only the last one; the
        ' drawings are rewritten under the same names.
        For Each deleteObjects As Boolean In {False, True}
            Global.DrasaRex.My.MySettings.Default.DefaultBaseFile = Drawing("base.dgn", "level|A|1|0|0")
            Dim fileName As String = Drawing("d.dgn", "level|既定|0|0|0", "level|USED|1|0|0", "element|USED|1|0|0", "element|既定|0|0|0")
            OpenWindow()
            Window.chkDeleteObject.Checked = deleteObjects
            Drop("dgChangeFile_DragDrop", fileName)
            ' USED holds an element, so its deletion depends on the element deletion option.
            ChangeRow("USED").Cells("dgiDelete").Value = True

            Using closer As New ModalCloser
                Window.btnExecute.PerformClick()
                If deleteObjects Then
                    Assert.Empty(closer.ErrorRows)
                    Assert.Equal({"level|既定|0|0|0", "element|既定|0|0|0"}, Records(fileName))
                Else
                    ' Without the option the level comes back as one エラー結果 row of file and level,
                    ' and the file is left exactly as it was.
                    Assert.Equal({"d.dgn|USED"}, closer.ErrorRows)
                    Assert.Equal({"level|既定|0|0|0", "level|USED|1|0|0", "element|USED|1|0|0", "element|既定|0|0|0"}, Records(fileName))
                End If
            End Using
            Window.Close()
        Next
    End Sub

    <Fact>
    Public Sub UnusedLevelsAreDeletedOnlyWithTheOptionAndNeverZeroDefaultOrDefpoints()
        For Each deleteUnused As Boolean In {False, True}
            Global.DrasaRex.My.MySettings.Default.DefaultBaseFile = Drawing("base.dgn", "level|A|1|0|0")
            ' Seven records: with the option, FIRST and UNUSED go and 0, 既定, DefPoints, USED and
            ' the element remain, five in all.
            Dim fileName As String = Drawing("d.dgn", "level|FIRST|0|0|0", "level|0|0|0|0", "level|既定|0|0|0", "level|DefPoints|0|0|0",
                                             "level|UNUSED|0|0|0", "level|USED|0|0|0", "element|USED|0|0|0")
            OpenWindow()
            Window.chkNoUseLevelDelete.Checked = deleteUnused
            Drop("dgChangeFile_DragDrop", fileName)

            ' The closer answers the dialogs the run opens; their titles are not checked here.
            Using closer As New ModalCloser
                Window.btnExecute.PerformClick()
            End Using
            Assert.Equal(Not deleteUnused, Records(fileName).Contains("level|UNUSED|0|0|0"))
            Assert.Equal(5 + If(deleteUnused, 0, 2), Records(fileName).Length)
            Window.Close()
        Next
    End Sub
End Class
