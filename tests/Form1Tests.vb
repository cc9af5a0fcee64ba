''' <summary>
''' Drives Form1 the way a user would: RunExamples shows a new form and clicks Button1. Each fact
''' then reads the list box, combo box or label that the click filled, finding them by control name,
''' and disposes the form through its Using block.
''' </summary>
Public Class Form1Tests

    Private Shared Function RunExamples() As Form1

        Dim form As New Form1()

        ' PerformClick raises Click only when the button can be selected, and that needs the form
        ' to be visible.
        form.Show()
        CType(form.Controls("Button1"), Button).PerformClick()
        Return form

    End Function

    <Fact>
    Public Sub RunExamplesListsThirtyExamplesAndBindsTheArticles()

        Using form As Form1 = RunExamples()

            Dim lines As List(Of String) = CType(form.Controls("ListBox1"), ListBox).Items.Cast(Of String).ToList

            ' All 30 examples must appear, each with its number padded to two digits, for example
            ' "Example 07: ".
            For number As Integer = 1 To 30
                Dim prefix As String = String.Format("Example {0:00}: ", number)
                Assert.Contains(lines, Function(line) line.StartsWith(prefix))
            Next
            Assert.Contains("Example 01: WordAsReportWriterForSilverlight4", lines)
            Assert.Contains("Example 05: Unknown", lines)
            Assert.Contains("Example 07: 7", lines)
            Assert.Contains("Example 19: Win32APICalls", lines)
            Assert.Contains("Example 20: Unknown", lines)
            Assert.Contains("Example 22: HowToValidateFormsWithASPNETMVC2DataAnnotations", lines)
            Assert.Contains("Example 25: Win 32 API Calls", lines)
            ' The expected text uses the current culture's short date pattern instead of a fixed
            ' string.
            Assert.Contains("Example 28: " & New Date(2010, 4, 20).ToShortDateString, lines)
            ' Nine items means the nine articles, without Unknown.
            Assert.Equal(9, CType(form.Controls("ComboBox1"), ComboBox).Items.Count)

        End Using

    End Sub

    <Fact>
    Public Sub ChoosingAnArticleShowsItsNameAndValue()

        Using form As Form1 = RunExamples()

            ' Index 2 is the third article by value, 22, so the label shows its display name and
            ' value in exactly this format.
            CType(form.Controls("ComboBox1"), ComboBox).SelectedIndex = 2
            Assert.Equal("Name = What's New In Visual Basic, Value=22", form.Controls("lblSelected").Text)

        End Using

    End Sub

End Class
