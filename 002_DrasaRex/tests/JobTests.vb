Imports System.Reflection
Imports MicroStationDGN

''' <summary>One short test for each job of the program, through its window.</summary>
Public Class JobTests
    Inherits TestWindow

    Private ReadOnly BaseRecords() As String = {
        "level|既定|0|0|0", "level|0|0|0|0", "level|Outline|1|0|2", "level|Center|3|4|0", "level|defpoints|7|0|0"}

    Private ReadOnly ChangeRecords() As String = {
        "level|既定|0|0|0", "level|OUTLINE|5|0|0", "level|OLD|1|0|0", "level|defpoints|7|0|0",
        "element|OUTLINE|5|0|0", "element|OUTLINE|5|1|3"}

    <Fact>
    Public Sub StartOpensChAttrWithItsOptionsAndExecuteDisabled()
        Global.DrasaRex.My.MySettings.Default.NotSettingColor = False
        Global.DrasaRex.My.MySettings.Default.NoUseLevelDelete = True
        Dim application As New Global.DrasaRex.My.MyApplication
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
        Global.DrasaRex.My.MySettings.Default.DefaultBaseFile = Drawing("base.dgn", BaseRecords)
        OpenWindow()

        Assert.Equal({"Center", "Outline", "既定"}, Column(Window.dgBase, "dgiLevel"))
        Assert.False(Window.btnExecute.Enabled)
    End Sub

    <Fact>
    Public Sub ExecuteMapsDeletesAndMarksTheFile()
        Dim change As String = Drawing("change.dgn", ChangeRecords)
        OpenWindow()
        Drop("dgBase_DragDrop", Drawing("base.dgn", BaseRecords))
        Drop("dgChangeFile_DragDrop", change)
        MapLevel("OUTLINE", "Outline")
        ChangeRow("OUTLINE").Cells("dgiByLevelColor").Value = True
        ChangeRow("OLD").Cells("dgiDelete").Value = True

        Using closer As New ModalCloser
            Window.btnExecute.PerformClick()
            Assert.Equal({"属性変更"}, closer.Titles)
        End Using

        Assert.Equal("○", Window.dgChangeFile.Rows(0).Cells("dgiResult").Value)
        Assert.Equal({"level|既定|0|0|0", "level|defpoints|7|0|0", "level|Outline|1|0|2",
                      "element|Outline|-1|0|0", "element|Outline|-1|1|3"}, Records(change))
    End Sub
End Class
