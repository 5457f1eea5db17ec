Public Class HighlightTests
    Private ReadOnly txt As RichTextBox = New frmMain().txtMain

    <Fact>
    Public Sub OpenedTextStaysAsItWas()
        Dim s As String = "; Zähler {1}" & vbCrLf & "start:" & vbTab & "mov ax, 'C:\x'" & vbLf & vbCrLf & "  int 21h ; " & ChrW(&HFF01)
        txt.Rtf = HighlightWholeText(s)
        Assert.Equal(s.Replace(vbCrLf, vbLf), txt.Text)
    End Sub

    <Fact>
    Public Sub EachClassGetsItsOwnColour()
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
        txt.Select(txt.Text.IndexOf(Text), Text.Length)
        Return txt.SelectionColor
    End Function
End Class
