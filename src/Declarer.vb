' Holds the program's shared state as one module: fixed constants for the name, version, layout
' spacing and language names, plus mutable globals for the start path, licence details, the XML
' settings document and the converter object. It also declares three native functions in tptj.dll.
' The handle returned by OpenPDF is passed to GetPageNum and ClosePDF.
Imports System.Security
Imports System.Windows
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms.Control
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.Marshal
Imports System.Resources


Module Declarer

    'constants
    Public Const MAIN_VER As String = "14.1"
    Public Const BUILD_VER As String = "059"
    ''' <summary>
    ''' Two literals are joined at compile time, so the range is still a single constant.
    ''' </summary>
    Public Const COPYRIGHT As String = "2010" & "-" & "2020"
    Public Const APP_NAME As String = "PDF to DOC"
    Public Const BORDER_SPACE As Integer = 9
    ''' <summary>
    ''' The site of the help and licence pages; its real address is not known.
    ''' </summary>
    Public Const SITE_URL As String = "https://www.example.com/"

    ''' <summary>
    ''' Each language name is written in its own language and script rather than in English.
    ''' </summary>
    Public Const IN_L As String = "Bahasa Indonesia"
    Public Const DE As String = "Deutsch"
    Public Const EN As String = "English"
    Public Const ES As String = "Español"
    Public Const FR As String = "Français"
    Public Const IT As String = "Italiano"
    Public Const NL As String = "Nederlands"
    Public Const PL As String = "Polski"
    Public Const PT_BR As String = "Português (Brasil)"
    Public Const SL As String = "Slovenščina"
    Public Const RU As String = "Русский"
    Public Const SC As String = "简体中文"
    Public Const TC As String = "繁體中文"
    Public Const JA As String = "日本語"
    Public Const KO As String = "한국어"

    'def path
    Public startPath As String = String.Empty

    'Verified Key
    Public verifiedKey As Boolean = False

    ''' <summary>
    ''' Licence details are kept as strings and start empty, apart from the verifiedKey flag.
    ''' </summary>
    Public licenseType As String = String.Empty
    Public licensedPCs As String = String.Empty
    Public licUser As String = String.Empty
    Public licCompany As String = String.Empty
    Public licExpire As String = String.Empty

    'XmlDOC for "Settings"
    Public settingsDoc As New System.Xml.XmlDocument
    ''' <summary>
    ''' Unlike settingsDoc, which New creates at once, this stays Nothing until assigned.
    ''' </summary>
    Public settingsRoot As System.Xml.XmlElement
    '------------------------------------------------------------------------------------

    ' New Function
    Public p2w As EasyConverterLib.PDF2Word

    ''' <summary>
    ''' With no charset modifier, Declare marshals these String arguments as ANSI.
    ''' </summary>
    Public Declare Function OpenPDF Lib "tptj.dll" (ByVal fileName As String, ByVal Password As String) As Int32
    Public Declare Function ClosePDF Lib "tptj.dll" (ByVal hPDF As Integer) As Short
    Public Declare Function GetPageNum Lib "tptj.dll" (ByVal hPDF As Integer) As Integer
End Module
