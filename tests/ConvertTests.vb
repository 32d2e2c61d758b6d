''' <summary>
''' Converts the dropped PDFs through the main form's Convert button and checks the output files,
''' the row states and the message boxes shown. Each test gets the open form from MainTest's setup,
''' then points the custom output folder at a folder under the test PDFs. ConvertAll clicks the
''' button, waits for it, and returns the message texts, each answered with the given reply.
''' </summary>
Public Class ConvertTests
    Inherits MainTest

    Private _out As String

    <SetUp>
    Public Sub ChooseOutputFolder()
        _out = Pdfs.Path("out")
        IO.Directory.CreateDirectory(_out)
        Main.rbCustomize.Checked = True
        Main.tbPath.Text = _out
    End Sub

    ''' <summary>
    ''' Waits, pumping events, until bDo is enabled again, for at most WaitFor's 60 seconds.
    ''' </summary>
    Private Function ConvertAll(Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Return Messages(Sub()
                            Main.bDo.PerformClick()
                            WaitFor(Function() Main.bDo.Enabled)
                        End Sub, reply)
    End Function

    <Test>
    Public Sub ConvertsEachRowWholeOrItsRangeIntoTheChosenFolder()
        IO.File.Copy(Pdfs.Path("plain.pdf"), Pdfs.Path("part.pdf"), True)
        Drop("plain.pdf", "part.pdf")
        Main.rbWord.Checked = True
        ' Column 3 is Selected Pages; giving part.pdf pages 2-3 means its output must hold beta
        ' and gamma but not alpha.
        Main.tlv.Items(1).SubItems(3).Text = "2-3"
        Assert.AreEqual({"Conversion finished."}, ConvertAll())
        Dim whole As String = IO.File.ReadAllText(IO.Path.Combine(_out, "plain.doc"))
        Dim part As String = IO.File.ReadAllText(IO.Path.Combine(_out, "part.doc"))
        Assert.That(whole, Does.StartWith("{\rtf1").And.Contains("alpha").And.Contains("beta").And.Contains("gamma"))
        Assert.That(part, Does.Contain("beta").And.Contains("gamma").And.Not.Contains("alpha"))
        Assert.AreEqual({"plain.doc", "part.doc"}, Main.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(4).Text).ToArray())
        Assert.AreEqual(IO.Path.Combine(_out, "part.doc"), Main.tlv.Items(1).SubItems(4).Tag)
        ' A second run over rows already converted asks first; answering No converts nothing.
        Assert.AreEqual({"Some files have been converted already. Convert them again?", "No file was converted."}, ConvertAll(DialogResult.No))
    End Sub

    <Test>
    Public Sub AnEmptyListOrAMissingFolderIsRefused()
        Assert.AreEqual({"Please add PDF files to the list first."}, ConvertAll())
        Drop("plain.pdf")
        Main.tbPath.Text = Pdfs.Path("missing")
        Assert.AreEqual({"Please select an existing output folder."}, ConvertAll())
        Assert.AreEqual("ready", Main.tlv.Items(0).SubItems(3).Tag)
    End Sub

    <Test>
    Public Sub AFailedConversionShowsTheErrorState()
        IO.File.Copy(Pdfs.Path("plain.pdf"), Pdfs.Path("gone.pdf"), True)
        Drop("gone.pdf")
        ' Deleted after the drop, so the row is listed but its conversion fails.
        IO.File.Delete(Pdfs.Path("gone.pdf"))
        Assert.AreEqual({"No file was converted."}, ConvertAll())
        Dim row As ListViewItem = Main.tlv.Items(0)
        Assert.AreEqual({"error", "Error"}, {row.SubItems(3).Tag, row.SubItems(4).Text})
        Assert.IsNull(row.SubItems(4).Tag)
    End Sub
End Class
