Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens 属性変更 as the program does, writes drawings in the stand-in's format into a temporary
''' folder, and closes the modal windows that the program opens.
''' </summary>
Public MustInherit Class TestWindow
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own folder under the temp path, removed with all its files in
    ''' Dispose.
    ''' </summary>
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "DrasaRexTests", Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The window last opened by OpenWindow; Dispose closes only this one.
    ''' </summary>
    Protected Window As ChAttr

    ''' <summary>
    ''' MySettings.Default is shared by every test, so the options the window reads on opening are
    ''' reset here; tests run one at a time, so none sees another's settings mid-run.
    ''' </summary>
    Protected Sub New()
        Directory.CreateDirectory(Folder)
        With Global.DrasaRex.My.MySettings.Default
            ' All three attribute options start True, which leaves their boxes ticked, and an
            ' empty DefaultBaseFile means no base drawing loads.
            .NotSettingColor = True
            .NotSettingLineStyle = True
            .NotSettingWeight = True
            .NoUseLevelDelete = False
            .TopMost = False
            .DefaultBaseFile = ""
        End With
    End Sub

    Protected Function OpenWindow() As ChAttr
        Window = New ChAttr
        Window.Show()
        ' DoEvents lets Load and the messages queued by Show run before the test reads the window.
        Application.DoEvents()
        Return Window
    End Function

    ''' <summary>Writes a drawing; each record is "level|name|color|style|weight" or "element|level|..."</summary>
    Protected Function Drawing(ByVal name As String, ByVal ParamArray records() As String) As String
        Dim fileName As String = Path.Combine(Folder, name)
        ' Each | becomes the tab that separates fields in the file; the full path is returned for
        ' dropping.
        File.WriteAllLines(fileName, records.Select(Function(r) r.Replace("|", vbTab)))
        Return fileName
    End Function

    Protected Function Records(ByVal fileName As String) As String()
        Return File.ReadAllLines(fileName).Select(Function(r) r.Replace(vbTab, "|")).ToArray()
    End Function

    Protected Sub Drop(ByVal handler As String, ByVal ParamArray files() As String)
        ' Holds the paths as FileDrop data, with no keys held and a zero position.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        CallHandler(handler, e)
    End Sub

    Protected Sub CallHandler(ByVal handler As String, Optional ByVal e As EventArgs = Nothing)
        ' The handler must be a non-public instance method of ChAttr taking sender and e; the
        ' window is the sender and e defaults to EventArgs.Empty.
        GetType(ChAttr).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window, New Object() {Window, If(e, EventArgs.Empty)})
    End Sub

    Protected Function ChangeRow(ByVal before As String) As DataGridViewRow
        ' First throws when no row has that name, so a missing level fails the test at once.
        Return Window.dgChange.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("dgiBefore").Value.ToString = before)
    End Function

    ''' <summary>Chooses a 後レイヤ on one selected row, as the grid's drop-down does.</summary>
    Protected Sub MapLevel(ByVal before As String, ByVal after As String)
        Dim row As DataGridViewRow = ChangeRow(before)
        ' A choice applies to every selected row, so the selection is cleared first to map this
        ' row alone.
        Window.dgChange.ClearSelection()
        row.Selected = True
        row.Cells("dgiAfter").Value = after
    End Sub

    Protected Function Column(ByVal grid As DataGridView, ByVal name As String) As String()
        ' Convert.ToString turns an empty cell into an empty string, which is how unset 削除 cells
        ' read after a reload.
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) Convert.ToString(r.Cells(name).Value)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Window IsNot Nothing Then
            Window.Close()
            Window.Dispose()
        End If
        Directory.Delete(Folder, True)
    End Sub
End Class

''' <summary>
''' While it lives, answers every modal window of this thread: notes its title (and the rows of
''' エラー結果), then closes it with Answer.
''' </summary>
Public Class ModalCloser
    Implements IDisposable

    ''' <summary>
    ''' A Windows Forms timer ticks on the message loop that a modal dialog runs, so it fires while
    ''' the tested code waits in that dialog.
    ''' </summary>
    Private ReadOnly Timer As New Timer With {.Interval = 50}
    Public ReadOnly Titles As New List(Of String)
    Public ReadOnly Contents As New List(Of String)
    Public ReadOnly ErrorRows As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK

    Public Sub New()
        AddHandler Timer.Tick, AddressOf CloseModal
        Timer.Start()
    End Sub

    Private Sub CloseModal(ByVal sender As Object, ByVal e As EventArgs)
        ' The forms are copied to a list first, since closing one changes Application.OpenForms
        ' during the loop.
        For Each form As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
            Titles.Add(form.Text)
            Contents.Add(String.Join("|", form.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
            Dim result As ErrorResult = TryCast(form, ErrorResult)
            If result IsNot Nothing Then
                For Each row As DataGridViewRow In result.dgError.Rows
                    ErrorRows.Add(row.Cells("dgiFileName").Value.ToString & "|" & row.Cells("dgiLayer").Value.ToString)
                Next
            End If
            ' Setting DialogResult on a modal form closes it and makes ShowDialog return that
            ' value.
            form.DialogResult = Answer
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing stops the timer, so dialogs opened later are not answered.
        Timer.Dispose()
    End Sub
End Class
