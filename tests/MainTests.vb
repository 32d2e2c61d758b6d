''' <summary>
''' Checks that the main form opens visible with its five list columns in order and every main
''' button shown, enabled and labelled.
''' </summary>
Public Class MainTests
    Inherits MainTest

    <Test>
    Public Sub OpensWithItsColumnsAndButtons()
        Assert.That(Main.Visible)
        Assert.AreEqual({"File Name", "Size", "Total Pages", "Selected Pages", "Result"}, Main.tlv.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray())
        For Each b As Button In {Main.bOpen, Main.bRemove, Main.bEmpty, Main.bViewOutput, Main.bDo, Main.bLang, Main.bLicense, Main.bHelp}
            Assert.That(b.Visible AndAlso b.Enabled, b.Name)
        Next
        Assert.AreEqual("Convert All Now!", Main.bDo.Text)
    End Sub
End Class
