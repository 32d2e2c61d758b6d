' Stand-in for EasyConverterLib, the Windows COM library that converts PDF files to Word
' documents. It reads the text of the pages with PdfPig and writes it as an RTF document, for
' .doc as well, since word processors open RTF under that name.
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Namespace EasyConverterLib

    Public Class PDF2Word

        ''' <summary>
        ''' Writes the text of the pages in pages ("" for all, else "N-M") of fileIn to fileOut.
        ''' Throws when the PDF does not open with password or the range lies outside it.
        ''' </summary>
        Public Sub ConvertToWord(ByVal fileIn As String, ByVal fileOut As String, ByVal password As String, ByVal pages As String, ByVal format As String)
            Using doc As PdfDocument = PdfDocument.Open(fileIn, New ParsingOptions With {.Password = password})
                Dim first As Integer = 1
                Dim last As Integer = doc.NumberOfPages
                If pages <> "" Then
                    Dim p() As String = pages.Split("-"c)
                    first = CInt(p(0))
                    last = CInt(p(1))
                End If
                If first < 1 OrElse last > doc.NumberOfPages OrElse first > last Then
                    Throw New ArgumentOutOfRangeException(NameOf(pages), pages)
                End If
                Dim rtf As New Text.StringBuilder("{\rtf1\ansi\deff0{\fonttbl{\f0 Arial;}}\f0\fs22" & vbCrLf)
                For i As Integer = first To last
                    If i > first Then rtf.Append("\page" & vbCrLf)
                    For Each line As String In ContentOrderTextExtractor.GetText(doc.GetPage(i)).Split(ControlChars.Lf)
                        rtf.Append(Escape(line.TrimEnd(ControlChars.Cr)) & "\par" & vbCrLf)
                    Next
                Next
                IO.File.WriteAllText(fileOut, rtf.Append("}").ToString)
            End Using
        End Sub

        Private Shared Function Escape(ByVal s As String) As String
            Dim b As New Text.StringBuilder
            For Each c As Char In s
                If c = "\"c OrElse c = "{"c OrElse c = "}"c Then
                    b.Append("\" & c)
                ElseIf AscW(c) > 127 Then
                    b.Append("\u" & (AscW(c) - If(AscW(c) > 32767, 65536, 0)) & "?")
                Else
                    b.Append(c)
                End If
            Next
            Return b.ToString
        End Function
    End Class
End Namespace
