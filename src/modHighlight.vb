Module modHighlight
    ' Colour table indexes; 0 is the default colour for everything else.
    Private Const ColComment As Integer = 1
    Private Const ColString As Integer = 2
    Private Const ColLabel As Integer = 3
    Private Const ColMnemonic As Integer = 4
    Private Const ColRegister As Integer = 5
    Private Const ColNumber As Integer = 6

    Private Const RtfHeader As String = "{\rtf1\ansi\deff0{\fonttbl{\f0\fmodern Lucida Console;}}" & _
        "{\colortbl ;\red0\green128\blue0;\red163\green21\blue21;\red128\green0\blue128;" & _
        "\red0\green0\blue255;\red0\green128\blue128;\red255\green128\blue0;}\f0\fs20 "

    ' The x86 8-, 16- and 32-bit general registers and the segment registers.
    Private ReadOnly Registers As New List(Of String)(New String() { _
        "al", "ah", "bl", "bh", "cl", "ch", "dl", "dh", _
        "ax", "bx", "cx", "dx", "si", "di", "sp", "bp", _
        "eax", "ebx", "ecx", "edx", "esi", "edi", "esp", "ebp", _
        "cs", "ds", "es", "ss", "fs", "gs"})

    ' Decimal, hex with a trailing h, hex with a 0x prefix, binary with a trailing b.
    Private ReadOnly NumberPattern As New System.Text.RegularExpressions.Regex( _
        "^([0-9]+|[0-9][0-9a-f]*h|0x[0-9a-f]+|[01]+b)$", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

    ''' <summary>Returns the text as a whole RTF document, highlighted for x86 assembler.</summary>
    Public Function HighlightWholeText(ByVal Text As String) As String
        Dim rtf As New System.Text.StringBuilder(RtfHeader)
        Dim lines() As String = Text.Replace(vbCrLf, vbLf).Split(ControlChars.Lf)

        For i As Integer = 0 To lines.Length - 1
            If i > 0 Then rtf.Append("\par" & vbCrLf)
            HighlightLine(lines(i), rtf)
        Next

        rtf.Append("}")
        Return rtf.ToString()
    End Function

    Private Sub HighlightLine(ByVal Line As String, ByVal rtf As System.Text.StringBuilder)
        Dim p As Integer = 0
        Dim firstWord As Boolean = True   ' no word seen yet: a label may still come
        Dim mnemonicDone As Boolean = False

        Do While p < Line.Length
            Dim c As Char = Line(p)
            Dim start As Integer = p

            If c = ";"c Then
                Append(rtf, Line.Substring(p), ColComment)
                Exit Do
            ElseIf c = "'"c OrElse c = """"c Then
                p = Line.IndexOf(c, p + 1)
                p = If(p < 0, Line.Length, p + 1)
                Append(rtf, Line.Substring(start, p - start), ColString)
            ElseIf IsWordChar(c) Then
                Do While p < Line.Length AndAlso IsWordChar(Line(p))
                    p += 1
                Loop
                Dim word As String = Line.Substring(start, p - start)

                If Char.IsDigit(c) Then
                    Append(rtf, word, If(NumberPattern.IsMatch(word), ColNumber, 0))
                ElseIf firstWord AndAlso p < Line.Length AndAlso Line(p) = ":"c Then
                    p += 1
                    Append(rtf, word & ":", ColLabel)
                ElseIf Not mnemonicDone Then
                    mnemonicDone = True
                    Append(rtf, word, ColMnemonic)
                Else
                    Append(rtf, word, If(Registers.Contains(word.ToLowerInvariant()), ColRegister, 0))
                End If
                firstWord = False
            Else
                p += 1
                Append(rtf, c, 0)
            End If
        Loop
    End Sub

    Private Function IsWordChar(ByVal c As Char) As Boolean
        Return Char.IsLetterOrDigit(c) OrElse "_.@$?".IndexOf(c) >= 0
    End Function

    ' Writes the escaped text, coloured in its own group when a colour is given.
    Private Sub Append(ByVal rtf As System.Text.StringBuilder, ByVal Text As String, ByVal Colour As Integer)
        If Colour > 0 Then rtf.Append("{\cf" & Colour & " ")

        For Each c As Char In Text
            Select Case c
                Case "\"c, "{"c, "}"c
                    rtf.Append("\"c).Append(c)
                Case vbTab
                    rtf.Append("\tab ")
                Case Else
                    If AscW(c) > 127 Then
                        ' RTF's \uN takes a signed 16-bit N; ? stands for readers without Unicode.
                        rtf.Append("\u" & CShort(AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "?")
                    Else
                        rtf.Append(c)
                    End If
            End Select
        Next

        If Colour > 0 Then rtf.Append("}")
    End Sub
End Module
