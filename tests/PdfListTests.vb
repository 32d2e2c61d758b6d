''' <summary>
''' Drops files on the list and checks how each row is shown, how a locked PDF is unlocked by
''' double-click, and how rows are removed and sorted.
''' </summary>
Public Class PdfListTests
    Inherits MainTest

    <Test>
    Public Sub DroppedPdfsAreListedReadyOrLocked()
        IO.File.WriteAllText(Pdfs.Path("notes.txt"), "not a PDF")
        ' notes.txt is not a PDF, so only the two PDFs become rows.
        Drop("plain.pdf", "notes.txt", "locked.pdf")
        Assert.AreEqual(2, Main.tlv.Items.Count)
        Dim plain As ListViewItem = Main.tlv.Items(0)
        Assert.AreEqual({"plain.pdf", "3", "All", "Ready"}, {plain.Text, plain.SubItems(2).Text, plain.SubItems(3).Text, plain.SubItems(4).Text})
        Assert.AreEqual(Pdfs.Path("plain.pdf"), plain.ToolTipText)
        Assert.AreEqual(1, plain.ImageIndex)
        Dim locked As ListViewItem = Main.tlv.Items(1)
        ' Without the password the page count stays blank and column 3's Tag marks the row as
        ' needing one.
        Assert.AreEqual({"", "need_pass", "Need Password"}, {locked.SubItems(2).Text, locked.SubItems(3).Tag, locked.SubItems(4).Text})
        Assert.AreEqual(0, locked.ImageIndex)
        Assert.AreEqual(Drawing.Color.Red, locked.SubItems(4).ForeColor)
    End Sub

    <Test>
    Public Sub DoubleClickingALockedRowAsksForItsPassword()
        Drop("locked.pdf")
        Dim row As ListViewItem = Main.tlv.Items(0)
        row.Selected = True
        Dim refusal As New List(Of String)
        Dim clearedAfterRefusal As Boolean
        WithModal(Sub() Raise("tlv_DoubleClick", EventArgs.Empty),
                  Sub(f)
                      ' Only the InputPwd form is answered; the refusal message it opens is caught
                      ' by the nested Messages, which works because WithModal runs each answer
                      ' outside its timer's tick.
                      If TypeOf f Is InputPwd Then
                          Dim pwd As InputPwd = f
                          pwd.tb.Text = "wrong"
                          refusal = Messages(Sub() pwd.bOK.PerformClick())
                          clearedAfterRefusal = pwd.tb.Text = ""
                          pwd.tb.Text = "secret"
                          pwd.bOK.PerformClick()
                      End If
                  End Sub)
        Assert.That(refusal.Single(), Does.StartWith("The password is incorrect."))
        Assert.That(clearedAfterRefusal)
        ' row.Tag keeps the accepted password.
        Assert.AreEqual({"3", "ready", "Ready", "secret"}, {row.SubItems(2).Text, row.SubItems(3).Tag, row.SubItems(4).Text, row.Tag})
        Assert.AreEqual(1, row.ImageIndex)
    End Sub

    <Test>
    Public Sub RemovingTheSelectedRowAndEmptying()
        Drop("plain.pdf", "twelve.pdf", "locked.pdf")
        Main.tlv.Items(1).Selected = True
        Main.bRemove.PerformClick()
        Assert.AreEqual({"plain.pdf", "locked.pdf"}, Main.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Main.bEmpty.PerformClick()
        Assert.AreEqual(0, Main.tlv.Items.Count)
    End Sub

    <Test>
    Public Sub SortingByPagesComparesNumbersAndTheSameColumnReverses()
        Drop("twelve.pdf", "plain.pdf")
        Dim pages = Function() Main.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text).ToArray()
        ' twelve.pdf was dropped first. By RowComparer, both page counts start with a digit, so
        ' they compare by Val: 3 before 12, where text order would put "12" first; the second
        ' click on column 2 reverses, and a new column 0 sorts ascending by name.
        Raise("tlv_ColumnClick", New ColumnClickEventArgs(2))
        Assert.AreEqual({"3", "12"}, pages())
        Raise("tlv_ColumnClick", New ColumnClickEventArgs(2))
        Assert.AreEqual({"12", "3"}, pages())
        Raise("tlv_ColumnClick", New ColumnClickEventArgs(0))
        Assert.AreEqual({"3", "12"}, pages(), "by name: plain.pdf, twelve.pdf")
    End Sub
End Class
