''' <summary>
''' Checks the row tools shown for a single selected row: the pages box cb laid over its Selected
''' Pages cell, which only takes All or a range within the page count, and the open buttons.
''' </summary>
Public Class RowToolsTests
    Inherits MainTest

    <Test>
    Public Sub ASingleSelectedRowGetsThePagesBoxOverItsSelectedPagesCell()
        Drop("plain.pdf", "locked.pdf")
        Dim row As ListViewItem = Main.tlv.Items(0)
        row.Selected = True
        Application.DoEvents()
        Assert.That(Main.cb.Visible AndAlso Main.bOpenPDF.Visible)
        ' Cell bounds are relative to the list, so the list's own position is added.
        Assert.AreEqual(Main.tlv.Left + row.SubItems(3).Bounds.Left, Main.cb.Left)
        Assert.AreEqual(Main.tlv.Top + row.SubItems(3).Bounds.Top, Main.cb.Top)
        Assert.AreEqual("All", Main.cb.Text)
        Assert.AreEqual({"All", "Range, e.g. 3-10"}, Main.cb.Items.Cast(Of String).ToArray())
        Assert.False(Main.bOpenResult.Visible, "no output file yet")
        Main.tlv.Items(1).Selected = True
        Application.DoEvents()
        Assert.False(Main.cb.Visible OrElse Main.bOpenPDF.Visible, "two rows selected")
        row.Selected = False
        Application.DoEvents()
        Assert.That(Main.bOpenPDF.Visible)
        Assert.False(Main.cb.Visible, "a locked row gets no pages box")
    End Sub

    <Test>
    Public Sub OnlyAllOrARangeWithinThePagesIsTaken()
        Drop("plain.pdf")
        Main.tlv.Items(0).Selected = True
        Application.DoEvents()
        Dim cell As ListViewItem.ListViewSubItem = Main.tlv.Items(0).SubItems(3)
        ' Only the first text is taken; against plain.pdf's 3 pages the rest fail the rule of
        ' IsPageChoice: the hint splits into "Range, e.g. 3" and "10", "0-2" starts below 1, "3-2"
        ' runs backwards, "2-4" passes page 3 and "2" has no dash.
        For Each text As String In {"2-3", "Range, e.g. 3-10", "abc", "0-2", "3-2", "2-4", "2"}
            Main.cb.Text = text
            Raise("cb_LostFocus", EventArgs.Empty)
            Assert.AreEqual("2-3", cell.Text, text)
        Next
        Main.cb.Text = "All"
        Raise("cb_LostFocus", EventArgs.Empty)
        Assert.AreEqual("All", cell.Text)
    End Sub

    <Test>
    Public Sub ViewOutputOpensOnlyTheRowsThatHaveAnOutputFile()
        Drop("plain.pdf", "twelve.pdf", "locked.pdf")
        ' Only the middle row gets an output path in its Result Tag.
        Main.tlv.Items(1).SubItems(4).Tag = Pdfs.Path("twelve.rtf")
        For Each row As ListViewItem In Main.tlv.Items
            row.Selected = True
        Next
        Assert.AreEqual({Pdfs.Path("twelve.rtf")}, Main.SelectedFiles(True).ToArray())
        Assert.AreEqual(3, Main.SelectedFiles(False).Count)
    End Sub
End Class
