''' <summary>
''' Switches the program's language through the bLang menu and checks that control, menu and row
''' texts follow it, that a language without words falls back to English, and that the choice
''' survives a restart.
''' </summary>
Public Class LanguageTests
    Inherits MainTest

    ''' <summary>
    ''' Single throws unless exactly one menu item has the given text.
    ''' </summary>
    Private Sub ChooseLanguage(ByVal name As String)
        Main.bLang.PerformClick()
        Raise("cmsLangs_ItemClicked", New ToolStripItemClickedEventArgs(Main.cmsLangs.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = name)))
    End Sub

    <Test>
    Public Sub SwitchingToDeutschAndBack()
        Drop("plain.pdf")
        ChooseLanguage("Deutsch")
        Assert.AreEqual(15, Main.cmsLangs.Items.Count)
        Assert.AreEqual({"Entfernen", "Dateiname", "PDF-Dateien hinzufügen...", "Bereit", "Alle"},
                        {Main.bRemove.Text, Main.chFN.Text, Main.tsmiAdd.Text, Main.tlv.Items(0).SubItems(4).Text, Main.tlv.Items(0).SubItems(3).Text})
        Assert.AreEqual("Weitere Einstellungen", Main.gbOther.Text)
        Assert.AreEqual("Hören", Main.llPlay.Text, "inside a group box")
        ' Back in English, the row's Result cell must read Ready again, so rows already listed are
        ' translated too.
        ChooseLanguage("English")
        Assert.AreEqual({"Remove", "File Name", "Add PDF Files...", "Ready"},
                        {Main.bRemove.Text, Main.chFN.Text, Main.tsmiAdd.Text, Main.tlv.Items(0).SubItems(4).Text})
    End Sub

    <Test>
    Public Sub ALanguageWithoutAFileShowsEnglish()
        ' With no Italiano.xml in the lang folder, LoadWords returns an empty dictionary and
        ' GetWord answers from English.
        ChooseLanguage("Italiano")
        Assert.AreEqual("Remove", Main.bRemove.Text)
        Main.bLang.PerformClick()
        Assert.That(CType(Main.cmsLangs.Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "Italiano"), ToolStripMenuItem).Checked)
    End Sub

    <Test>
    Public Sub ChoicesAreThereAfterTheNextStart()
        ChooseLanguage("Deutsch")
        Main.rbWord.Checked = True
        Main.rbSame.Checked = True
        Main.tbPath.Text = Pdfs.Folder
        Main.cbPlaySound.Checked = True
        Main.Close()
        ' After Close the default instance is made anew on access, so this is a fresh form that
        ' must read Settings.xml again.
        Main = My.MyProject.Forms.Main
        Main.Show()
        Assert.AreEqual("Entfernen", Main.bRemove.Text)
        Assert.That(Main.rbWord.Checked AndAlso Main.rbSame.Checked AndAlso Main.cbPlaySound.Checked)
        Assert.AreEqual(Pdfs.Folder, Main.tbPath.Text)
        Assert.That(IO.File.ReadAllText(Pdfs.SettingsFile), Does.Contain("<LicenseServer>"), "other entries are kept")
    End Sub
End Class
