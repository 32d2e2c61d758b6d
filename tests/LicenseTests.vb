''' <summary>
''' Checks key entry against the licence server named in Settings.xml, first with no server
''' listening and then with LicenseServer.exe, which refuses every key, and checks the About text of
''' an unregistered copy.
''' </summary>
Public Class LicenseTests
    Inherits MainTest

    <Test>
    Public Sub AnEnteredKeyIsRefusedAndAnEmptyOneIsNotSent()
        Assert.AreEqual({"The license server can't be reached. Please try again later."}, Messages(Sub() Main.EnterKey("ABCD-1234")))
        Dim server As Process = Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "LicenseServer.exe") & """ " & SelfService.GetSetting("LicenseServer"))
        Try
            ' Gives the listener time to start before a key is sent.
            Threading.Thread.Sleep(1500)
            Assert.AreEqual({"Please input a license key."}, Messages(Sub() Main.EnterKey("  ")))
            Dim asked As New List(Of String)
            ' The input form, found by its TextBox, is filled and accepted; the message box it
            ' then opens is recorded instead.
            WithModal(Sub() Raise("cmsLicense_ItemClicked", New ToolStripItemClickedEventArgs(Main.tsmiLInput)),
                      Sub(f)
                          If f.Controls.OfType(Of TextBox).Any() Then
                              f.Controls.OfType(Of TextBox).First().Text = "ABCD-1234"
                              f.AcceptButton.PerformClick()
                          Else
                              asked.Add(MessageText(f))
                              f.DialogResult = DialogResult.OK
                          End If
                      End Sub)
            Assert.AreEqual({"The license key is not valid."}, asked)
            Assert.False(verifiedKey)
            Assert.AreEqual("", SelfService.GetSetting("LicenseKey"))
        Finally
            ' Killed in Finally so the listener does not outlive a failing test.
            server.Kill()
        End Try
    End Sub

    <Test>
    Public Sub AboutShowsTheVersionAndUnregistered()
        Assert.AreEqual("About PDF to DOC", Main.tsmiHAbout.Text)
        Assert.That(Main.AboutText(), Does.Contain("PDF to DOC 14.1 (059)").And.Contains("Unregistered copy"))
    End Sub
End Class
