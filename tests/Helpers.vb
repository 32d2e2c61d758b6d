Imports System.Reflection
Imports UglyToad.PdfPig.Writer

''' <summary>
''' Makes the test PDFs once: plain.pdf (3 pages), twelve.pdf (12 pages) and locked.pdf, plain.pdf
''' protected with the password "secret".
''' </summary>
<SetUpFixture>
Public Class Pdfs

    Public Shared Folder As String
    Public Shared ShippedSettings As String

    <OneTimeSetUp>
    Public Sub MakePdfs()
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), "pdf2doc-tests-" & Process.GetCurrentProcess().Id)
        IO.Directory.CreateDirectory(Folder)
        MakePdf("plain.pdf", {"alpha", "beta", "gamma"})
        MakePdf("twelve.pdf", Enumerable.Range(1, 12).Select(Function(i) "page " & i).ToArray())
        Process.Start("qpdf", "--encrypt secret owner 256 -- """ & Path("plain.pdf") & """ """ & Path("locked.pdf") & """").WaitForExit()
        ShippedSettings = IO.File.ReadAllText(SettingsFile)
    End Sub

    <OneTimeTearDown>
    Public Sub RemovePdfs()
        IO.File.WriteAllText(SettingsFile, ShippedSettings)
        IO.Directory.Delete(Folder, True)
    End Sub

    Private Sub MakePdf(ByVal name As String, ByVal pageTexts() As String)
        Dim builder As New PdfDocumentBuilder()
        Dim font = builder.AddStandard14Font(UglyToad.PdfPig.Fonts.Standard14Fonts.Standard14Font.Helvetica)
        For Each text As String In pageTexts
            builder.AddPage(UglyToad.PdfPig.Content.PageSize.A4).AddText(text, 12, New UglyToad.PdfPig.Core.PdfPoint(50, 700), font)
        Next
        IO.File.WriteAllBytes(Path(name), builder.Build())
    End Sub

    Public Shared Function Path(ByVal name As String) As String
        Return IO.Path.Combine(Folder, name)
    End Function

    Public Shared ReadOnly Property SettingsFile As String
        Get
            Return IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Settings.xml")
        End Get
    End Property
End Class

''' <summary>
''' Each test starts the program's main form as the program does, the default instance, with the
''' shipped Settings.xml, and closes it at the end.
''' </summary>
Public MustInherit Class MainTest

    Protected Main As Main

    <SetUp>
    Public Sub OpenMain()
        IO.File.WriteAllText(Pdfs.SettingsFile, Pdfs.ShippedSettings)
        Main = My.MyProject.Forms.Main
        Main.Show()
        Application.DoEvents()
    End Sub

    <TearDown>
    Public Sub CloseMain()
        Main.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Calls the handler name of Main, as its event would.
    ''' </summary>
    Protected Sub Raise(ByVal name As String, ByVal e As EventArgs)
        GetType(Main).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Main, {Main, e})
    End Sub

    ''' <summary>
    ''' Drops the files on the list.
    ''' </summary>
    Protected Sub Drop(ByVal ParamArray names() As String)
        Dim data As New DataObject(DataFormats.FileDrop, names.Select(Function(n) Pdfs.Path(n)).ToArray())
        Raise("tlv_DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>
    ''' Runs action; each modal form that it opens is handed to answer, outside of the timer's
    ''' tick, so that a form opened from answer is answered too.
    ''' </summary>
    Protected Sub WithModal(ByVal action As Action, ByVal answer As Action(Of Form))
        Dim handled As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Modal AndAlso handled.Add(f) Then f.BeginInvoke(answer, f)
                                   Next
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    ''' <summary>
    ''' Runs action and returns the texts of the message boxes that it shows, answering each with
    ''' reply.
    ''' </summary>
    Protected Function Messages(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As List(Of String)
        Dim texts As New List(Of String)
        WithModal(action, Sub(f)
                              texts.Add(MessageText(f))
                              f.DialogResult = reply
                          End Sub)
        Return texts
    End Function

    ''' <summary>
    ''' The text of a message box of Mono's System.Windows.Forms.
    ''' </summary>
    Protected Shared Function MessageText(ByVal f As Form) As String
        Return f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Protected Sub WaitFor(ByVal condition As Func(Of Boolean))
        Dim until As Date = Now.AddSeconds(60)
        While Not condition()
            If Now > until Then Assert.Fail("timed out")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub
End Class
