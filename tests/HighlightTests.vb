''' <summary>
''' Checks HighlightWholeText against a real RichTextBox on a new frmMain made for each test: the
''' loaded RTF must give back the source text, and each token class must get its own colour. The
''' open test drives the modal file dialog through a timer.
''' </summary>
Public Class HighlightTests
    Private ReadOnly f As New frmMain()
    Private ReadOnly txt As RichTextBox = f.txtMain

    <Fact>
    Public Sub OpenedTextStaysAsItWas()
        Dim s As String = "; Zähler {1}" & vbCrLf & "start:" & vbTab & "mov ax, 'C:\x'" & vbLf & vbCrLf & "  int 21h ; " & ChrW(&HFF01)
        txt.Rtf = HighlightWholeText(s)
        Assert.Equal(s.Replace(vbCrLf, vbLf), txt.Text)

        ' The open button reads a file that another reader holds open, as it would a read-only one.
        Dim path As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, s)
        txt.Clear()
        Using reader As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            Dim pick As New Timer With {.Interval = 100, .Enabled = True}
            ' The timer ticks on the UI thread while the modal dialog runs. The first tick that
            ' finds a form other than f types the path into the editable combo box and presses
            ' Open, and disposing the timer stops further ticks.
            AddHandler pick.Tick, Sub()
                                      Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o IsNot f)
                                      If dialog Is Nothing Then Return
                                      pick.Dispose()
                                      Dim controls As List(Of Control) = AllControls(dialog)
                                      controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                      controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                  End Sub
            f.barOpen.PerformClick()
        End Using
        IO.File.Delete(path)
        Assert.Equal(s.Replace(vbCrLf, vbLf), txt.Text)
    End Sub

    Private Function AllControls(ByVal Parent As Control) As List(Of Control)
        ' Direct children come first, then the descendants of each child, so nested dialog
        ' controls are found.
        Dim found As New List(Of Control)(Parent.Controls.Cast(Of Control)())
        For Each c As Control In Parent.Controls
            found.AddRange(AllControls(c))
        Next
        Return found
    End Function

    <Fact>
    Public Sub EachClassGetsItsOwnColour()
        ' "start" is the first word and is followed by a colon, so it is a label; "mov" is the
        ' next word, so it is the mnemonic. "AX" in lower case is a register, "0FFh" matches the
        ' trailing-h form, and the semicolon inside 'a;b' stays part of the string.
        txt.Rtf = HighlightWholeText("start: mov AX, 0FFh" & vbLf & "  db 'a;b', es, 0x1F, 101b, 12 ; c")

        Dim comment As Color = ColourAt("; c")
        Dim str As Color = ColourAt("'a;b'")
        Dim label As Color = ColourAt("start:")
        Dim mnemonic As Color = ColourAt("mov")
        Dim register As Color = ColourAt("AX")
        Dim number As Color = ColourAt("0FFh")
        Dim plain As Color = ColourAt(",")
        Assert.Equal(7, New Color() {comment, str, label, mnemonic, register, number, plain}.Distinct().Count())

        Assert.Equal(str, ColourAt(";b'"))
        Assert.Equal(mnemonic, ColourAt("db"))
        Assert.Equal(register, ColourAt("es"))
        For Each n As String In {"0x1F", "101b", "12"}
            Assert.Equal(number, ColourAt(n))
        Next
    End Sub

    ' The colour of every character of the first place that holds the text.
    Private Function ColourAt(ByVal Text As String) As Color
        ' ColourAt selects the first place that holds the text, so each probe string must first
        ' occur in the token it is meant to test.
        txt.Select(txt.Text.IndexOf(Text), Text.Length)
        Return txt.SelectionColor
    End Function
End Class
