''' <summary>
''' Shows an assembler file in the RichTextBox txtMain: opening reads the chosen file, passes its
''' text through HighlightWholeText and loads the returned RTF while a status label is visible. The
''' other handlers zoom, copy the selection, exit, and refresh the selection, line and column
''' labels.
''' </summary>
Public Class frmMain
    Private Sub barZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barZoomIn.Click
        ' Steps of 0.5 stop at 63.5, the last below the RichTextBox zoom limit of 64.0; zooming out stops at 0.5.
        If txtMain.ZoomFactor < 63.5F Then
            txtMain.ZoomFactor += 0.5F
        End If
    End Sub

    Private Sub barZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barZoomOut.Click
        If txtMain.ZoomFactor > 0.5F Then
            txtMain.ZoomFactor -= 0.5F
        End If
    End Sub

    Private Sub barCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barCopy.Click
        If txtMain.SelectedText <> Nothing Then
            ' The RichTextBox separates lines with LF alone, so each LF becomes CR LF before
            ' copying; "a" LF "b" becomes "a" CR LF "b".
            Clipboard.SetText(txtMain.SelectedText.Replace(vbLf, vbNewLine))
        End If
    End Sub

    Private Sub barOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barOpen.Click
        With dlgOpen
            ' Clearing the name first means it stays empty if the dialog is cancelled.
            .FileName = Nothing
            .ShowDialog()

            If .FileName <> Nothing Then
                lblState.Text = "Lade Assembler Datei"
                lblState.Visible = True
                ' DoEvents lets the label paint before the blocking read and highlighting.
                System.Windows.Forms.Application.DoEvents()

                Dim f As New System.IO.FileStream(.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim FileContent As New System.IO.StreamReader(f)

                txtMain.Rtf = HighlightWholeText(FileContent.ReadToEnd())


                f.Close()
                lblState.Visible = False
            End If
        End With
    End Sub

    Private Sub txtMain_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMain.SelectionChanged
        lblSel.Text = "Selektiert: " & txtMain.SelectionLength
        lblLine.Text = "Zeile: " & txtMain.GetLineFromCharIndex(txtMain.SelectionStart) + 1
        ' The column is the caret index minus its line's first index plus one; caret 12 on a line
        ' starting at 10 gives column 3.
        lblCol.Text = "Spalte: " & txtMain.SelectionStart + 1 - txtMain.GetFirstCharIndexFromLine(txtMain.GetLineFromCharIndex(txtMain.SelectionStart))
    End Sub

    Private Sub barExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barExit.Click
        Me.Close()
    End Sub
End Class
