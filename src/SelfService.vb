Module SelfService

    ''' <summary>
    ''' The language of the texts: one of Declarer's language names, which is also the name of its
    ''' file in the lang folder.
    ''' </summary>
    Public Language As String = EN
    Private _words As New Dictionary(Of String, String)
    Private _english As New Dictionary(Of String, String)

    ''' <summary>
    ''' The page count of fileName opened with password, or -1 when it does not open with it.
    ''' </summary>
    Public Function GetPages(ByVal fileName As String, ByVal password As String) As Integer
        Dim h As Integer = OpenPDF(fileName, password)
        If h <= 0 Then Return -1
        Dim n As Integer = GetPageNum(h)
        ClosePDF(h)
        Return n
    End Function

    ''' <summary>
    ''' The word for key in the current language; a key missing there comes from English.
    ''' </summary>
    Public Function GetWord(ByVal key As String) As String
        If _words.ContainsKey(key) Then Return _words(key)
        If _english.ContainsKey(key) Then Return _english(key)
        Return key
    End Function

    Public Sub SetLanguage(ByVal name As String)
        Language = name
        _english = LoadWords(EN)
        _words = LoadWords(name)
    End Sub

    Private Function LoadWords(ByVal name As String) As Dictionary(Of String, String)
        Dim words As New Dictionary(Of String, String)
        Dim f As String = IO.Path.Combine(startPath, "lang", name & ".xml")
        If IO.File.Exists(f) Then
            Dim x As New Xml.XmlDocument
            x.Load(f)
            For Each e As Xml.XmlElement In x.DocumentElement.ChildNodes.OfType(Of Xml.XmlElement)()
                words(e.Name) = e.InnerText
            Next
        End If
        Return words
    End Function

    ''' <summary>
    ''' True for the "all" word and for a range N-M with 1 &lt;= N &lt;= M &lt;= pages.
    ''' </summary>
    Public Function IsPageChoice(ByVal text As String, ByVal pages As Integer) As Boolean
        If text = GetWord("all") Then Return True
        Dim p() As String = text.Split("-"c)
        Dim n, m As Integer
        Return p.Length = 2 AndAlso Integer.TryParse(p(0), n) AndAlso Integer.TryParse(p(1), m) AndAlso 1 <= n AndAlso n <= m AndAlso m <= pages
    End Function

#Region "Settings.xml"
    Public Sub LoadSettings()
        Dim f As String = IO.Path.Combine(startPath, "Settings.xml")
        If IO.File.Exists(f) Then
            settingsDoc.Load(f)
        Else
            settingsDoc.LoadXml("<Settings/>")
        End If
        settingsRoot = settingsDoc.DocumentElement
    End Sub

    Public Function GetSetting(ByVal name As String) As String
        Return If(settingsRoot(name) Is Nothing, "", settingsRoot(name).InnerText)
    End Function

    Public Sub SetSetting(ByVal name As String, ByVal value As String)
        If settingsRoot(name) Is Nothing Then settingsRoot.AppendChild(settingsDoc.CreateElement(name))
        settingsRoot(name).InnerText = value
    End Sub

    Public Sub SaveSettings()
        settingsDoc.Save(IO.Path.Combine(startPath, "Settings.xml"))
    End Sub
#End Region

    ''' <summary>
    ''' Asks the licence server of Settings.xml about key. Returns "key_ok" when it accepts the key,
    ''' after setting verifiedKey and the licence fields from its answer; "invalid_key" when it
    ''' refuses it; "server_error" when it can't be reached.
    ''' </summary>
    Public Function CheckKey(ByVal key As String) As String
        Dim answer As New Xml.XmlDocument
        Try
            Using wc As New Net.WebClient
                answer.LoadXml(wc.DownloadString(GetSetting("LicenseServer") & "?key=" & Uri.EscapeDataString(key)))
            End Using
        Catch ex As Exception
            Return "server_error"
        End Try
        Dim r As Xml.XmlElement = answer.DocumentElement
        If r.GetAttribute("valid") <> "true" Then Return "invalid_key"
        verifiedKey = True
        licenseType = r.GetAttribute("type")
        licensedPCs = r.GetAttribute("pcs")
        licUser = r.GetAttribute("user")
        licCompany = r.GetAttribute("company")
        licExpire = r.GetAttribute("expire")
        Return "key_ok"
    End Function

End Module
