<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' xUnit makes a new instance for each test, so each test gets a fresh main form that is built as
''' the program builds it, shown in the constructor and disposed afterwards.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ' Starts the program's way: My.Application's OnCreateMainForm makes frmMain.
    Private Class StartedApplication
        Inherits Global.Assembler_CodeView.My.MyApplication

        Public Function CreateMainForm() As frmMain
            ' OnCreateMainForm stores the new form in MainForm, which is read back here.
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    Private ReadOnly f As frmMain = New StartedApplication().CreateMainForm()

    Public Sub New()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsToolbarAndStatusBar()
        ' The form built this way is also the project's default frmMain instance.
        Assert.Same(Global.Assembler_CodeView.My.MyProject.Forms.frmMain, f)
        Assert.Equal(New String() {"Datei öffnen", "Kopieren", "Zoom +", "Zoom -", "Beenden"}, _
            f.barMain.Items.OfType(Of ToolStripButton)().Select(Function(b) b.Text).ToArray())
        ' Only the visible status items are joined, with single spaces between them.
        Assert.Equal("Zeile: 1 Spalte: 1 Selektiert: 0", _
            String.Join(" ", f.staMain.Items.Cast(Of ToolStripItem)().Where(Function(i) i.Visible).Select(Function(i) i.Text)))
        Assert.True(f.txtMain.ReadOnly)
    End Sub

    <Fact>
    Public Sub ZoomStepsByHalfAndStopsAtItsLimits()
        f.barZoomIn.PerformClick()
        ' One click from the starting factor of 1 gives 1.5, so each step is 0.5.
        Assert.Equal(1.5F, f.txtMain.ZoomFactor)
        ' The 200 clicks are more than the 124 steps from 1.5 up to 63.5 and the 126 steps back
        ' down to 0.5, so the extra clicks must leave the factor at each limit.
        For i As Integer = 1 To 200
            f.barZoomIn.PerformClick()
        Next
        Assert.Equal(63.5F, f.txtMain.ZoomFactor)
        For i As Integer = 1 To 200
            f.barZoomOut.PerformClick()
        Next
        Assert.Equal(0.5F, f.txtMain.ZoomFactor)
    End Sub

    <Fact>
    Public Sub CopyPutsTheSelectionWithCrLfAndSkipsAnEmptyOne()
        f.txtMain.Text = "mov ax, 1" & vbLf & "int 21h"
        ' Start 4 and length 9 cover "ax, 1", the LF at index 9 and "int", and the copy must turn
        ' that LF into CrLf.
        f.txtMain.Select(4, 9)
        f.barCopy.PerformClick()
        Assert.Equal("ax, 1" & vbCrLf & "int", Clipboard.GetText())

        Clipboard.SetText("before")
        f.txtMain.Select(2, 0)
        f.barCopy.PerformClick()
        Assert.Equal("before", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub StatusBarFollowsCaretAndSelection()
        f.txtMain.Text = "start:" & vbLf & "mov ax, 1"
        ' The second line starts at index 7, after "start:" and its LF, so index 11 is its fifth
        ' character.
        f.txtMain.Select(11, 0)
        Assert.Equal({"Zeile: 2", "Spalte: 5", "Selektiert: 0"}, {f.lblLine.Text, f.lblCol.Text, f.lblSel.Text})
        ' Mono raises SelectionChanged when the start is set, as after a drag; the length comes first.
        f.txtMain.SelectionLength = 4
        f.txtMain.SelectionStart = 1
        Assert.Equal({"Zeile: 1", "Spalte: 2", "Selektiert: 4"}, {f.lblLine.Text, f.lblCol.Text, f.lblSel.Text})
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        f.barExit.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub
End Class
