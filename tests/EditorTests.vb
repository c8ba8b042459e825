Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Drives the real Editor form as a user would: fill its boxes, click its buttons, read its boxes.
''' </summary>
Public Class EditorTests
    Implements IDisposable

    Const TOSSUPS As String = "1. This president won the civil war.\par ANSWER: \ul Paris\ulnone , France\par " &
        "2. This novel has a poem.\par ANSWER: \ul Moby\ulnone  Dick\par " &
        "3. This enzyme cuts dna.\par ANSWER: \ul Helicase\ulnone\par "
    ''' <summary>
    ''' Two bonuses, each a lead-in followed by three part/answer pairs, with an empty \par between
    ''' the bonuses.
    ''' </summary>
    Const BONUSES As String = "1. For ten points each, name these works.\par This novel has a whale.\par ANSWER: \ul Moby\ulnone  Dick\par " &
        "This poem has a raven.\par ANSWER: \ul The Raven\ulnone\par This play has a prince.\par ANSWER: \ul Hamlet\ulnone\par \par " &
        "2. For ten points each, name these elements.\par It is H.\par ANSWER: \ul hydrogen\ulnone\par " &
        "It is O.\par ANSWER: \ul oxygen\ulnone\par It is C.\par ANSWER: \ul carbon\ulnone\par "
    ''' <summary>
    ''' Expected saved line for the first bonus under 5-10-15 scoring: scoring prefix, category,
    ''' ";;", the lead-in, a line feed, then each part's text run straight into its formatted answer
    ''' and closed by "@@".
    ''' </summary>
    Const FIRST_BONUS As String = "(5,10,15)Literature;;For ten points each, name these works." & vbLf & "This novel has a whale.Moby (Dick)@@" &
        "This poem has a raven.The Raven@@This play has a prince.Hamlet@@"

    ''' <summary>
    ''' A fresh random folder per test instance, so category files written by one test cannot leak
    ''' into another.
    ''' </summary>
    Private ReadOnly dataDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As Editor

    Public Sub New()
        Directory.CreateDirectory(dataDir)
        ' Must run before the Editor is constructed: the categories tests show a new Editor
        ' reading categories.txt from this folder, and an empty folder gives the 23 built-in
        ' categories.
        Environment.SetEnvironmentVariable("programdata", dataDir)
        form = New Editor()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' Recursive delete, because tests may leave categories.txt behind.
        Directory.Delete(dataDir, True)
    End Sub

    Private Sub Parse(packet As String, Optional bonuses As Boolean = False)
        ' The form is shown first because Button.PerformClick raises Click only when the button
        ' can be selected, which requires it to be visible.
        form.Show()
        form.opBonus.Checked = bonuses
        form.txtPacket.Rtf = "{\rtf1\ansi " & packet & "}"
        form.txtParse.PerformClick()
    End Sub

    Private Sub Save(times As Integer)
        For i = 1 To times
            form.cmdSave.PerformClick()
        Next
    End Sub

    Private Function Output() As String
        ' Drops carriage returns so the expected strings can use bare line feeds.
        Return form.txtOutput.Text.Replace(vbCr, "")
    End Function

    Private Sub WriteCategories(ParamArray lines() As String)
        ' Each line is a category name followed by its keywords, separated by semicolons.
        File.WriteAllLines(Path.Combine(dataDir, "categories.txt"), lines)
    End Sub

    <Fact>
    Public Sub ParsesTossupAnswerAndCategory()
        Parse(TOSSUPS)
        Assert.Equal("This president won the civil war.;;", form.txtQuestion.Text)
        Assert.Equal("Paris(,) (France)", form.txtAnswer.Text)
        Assert.Equal("United States History", form.lstCategories.SelectedItem)
        Assert.StartsWith("1. This president", form.txtPacket.Text)
        ' Accented hex-escaped characters are expected to come out unaccented in both the answer
        ' and the packet text, e.g. "Caf\'e9" gives "Cafe".
        Parse("1. This \'c9cole caf\'e9 sells cr\'eape.\par ANSWER: \ul Caf\'e9\ulnone  na\'efve\par ")
        Assert.Equal("Cafe (naive)", form.txtAnswer.Text)
        Assert.Equal("1. This Ecole cafe sells crepe.", form.txtPacket.Lines(0))
    End Sub

    <Fact>
    Public Sub SavesTossupsWithAndWithoutPrompt()
        Parse(TOSSUPS)
        form.txtPrompt.Text = "Lutetia"
        ' The prompt goes onto the first saved line only; the second line has three fields, and
        ' the third question is then showing.
        Save(2)
        Assert.Equal("United States History;;This president won the civil war.;;Paris(,) (France);;Lutetia" & vbLf &
                     "Literature;;This novel has a poem.;;Moby (Dick)" & vbLf, Output())
        Assert.Equal("This enzyme cuts dna.;;", form.txtQuestion.Text)
    End Sub

    <Fact>
    Public Sub SavesLastTossupThenAddsNothing()
        Parse(TOSSUPS)
        Save(3)
        Dim saved = Output()
        ' Counting line feeds gives the number of saved lines, so exactly three.
        Assert.Equal(3, saved.Split(vbLf(0)).Length - 1)
        Assert.EndsWith("Biology;;This enzyme cuts dna.;;Helicase" & vbLf, saved)
        Assert.Equal("End of packet.", form.txtQuestion.Text)
        ' Saving once the packet is exhausted must leave the output unchanged.
        Save(1)
        Assert.Equal(saved, Output())
    End Sub

    <Fact>
    Public Sub CopiesWholeOutput()
        Parse(TOSSUPS)
        Save(2)
        ' Clearing first means stale clipboard text cannot make the comparison pass.
        Clipboard.Clear()
        form.cmdCopy.PerformClick()
        Assert.Equal(form.txtOutput.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub GoesToNextQuestionWithoutSaving()
        Parse(TOSSUPS)
        form.cmdNoSave.PerformClick()
        Assert.Equal("This novel has a poem.;;", form.txtQuestion.Text)
        Assert.Equal("Moby (Dick)", form.txtAnswer.Text)
        Assert.Equal("", form.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub DropsParenthesisAfterQuestionNumber()
        form.txtNumberFormat.Text = ")"
        form.txtAnswerFormat.Text = "Answer:"
        Parse("1) This painter (*) made the Mona Lisa in Italy.\par Answer: \ul Leonardo\ulnone  da Vinci\par " &
              "2) This composer wrote a symphony called Eroica.\par Answer: \ul Beethoven\ulnone\par ")
        ' The "(*)" marker is removed but its surrounding spaces stay, leaving two spaces.
        Assert.Equal("This painter  made the Mona Lisa in Italy.;;", form.txtQuestion.Text)
        Assert.Equal("Leonardo (da) (Vinci)", form.txtAnswer.Text)
        ' Skipping the first question means only the second one is saved.
        form.cmdNoSave.PerformClick()
        Save(1)
        Assert.Equal("Music;;This composer wrote a symphony called Eroica.;;Beethoven" & vbLf, Output())
        form.txtAnswerFormat.Text = "ANSWER:"
        Parse(BONUSES.Replace("1.", "1)").Replace("2.", "2)").Replace("whale.", "whale (*)."), True)
        ' Here the marker sits before a period, so removing it leaves "whale ." with a space.
        Assert.Equal("For ten points each, name these works." & vbLf & "This novel has a whale .", form.txtQuestion.Text.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub SavesWholeBonusWithScoringFormat()
        form.op51015.Checked = True
        Parse(BONUSES, True)
        Assert.Equal("Literature", form.lstCategories.SelectedItem)
        ' The first two saves store bonus parts without writing output; on the third part the
        ' button caption changes, and the third save writes the whole bonus as one line.
        Save(2)
        Assert.Equal("Save Bonus and Go To Next Bonus", form.cmdSave.Text)
        Save(1)
        Assert.Equal(FIRST_BONUS & vbLf, Output())
        Assert.Equal("For ten points each, name these elements." & vbLf & "It is H.", form.txtQuestion.Text.Replace(vbCr, ""))
        Assert.Equal("Chemistry", form.lstCategories.SelectedItem)
        ' With the leading "1. " removed, the first bonus is still expected to be found.
        Parse(BONUSES.Replace("1. ", ""), True)
        Assert.Equal("Moby (Dick)", form.txtAnswer.Text)
    End Sub

    <Fact>
    Public Sub SelectsLastCategoryOfShortListWhenNothingMatches()
        ' Neither keyword list matches "Name this city", so the last category in the list is
        ' expected.
        WriteCategories("History;battle;president;king", "Literature;novel;poem;author")
        Parse("1. Name this city.\par ANSWER: \ul Paris\ulnone\par ")
        Assert.Equal("Name this city.;;", form.txtQuestion.Text)
        Assert.Equal("Literature", form.lstCategories.SelectedItem)
    End Sub

    <Fact>
    Public Sub ParsingAgainMidBonusStartsAtFirstPart()
        form.op51015.Checked = True
        Parse(BONUSES, True)
        ' Only the first part is saved before reparsing; the output afterwards must equal exactly
        ' one bonus, so that partial save writes nothing.
        Save(1)
        Parse(BONUSES, True)
        Assert.Equal("For ten points each, name these works." & vbLf & "This novel has a whale.", form.txtQuestion.Text.Replace(vbCr, ""))
        Save(3)
        Assert.Equal(FIRST_BONUS & vbLf, Output())
    End Sub

    <Fact>
    Public Sub KeepsUserCategoryWithoutAutoMatch()
        form.Show()
        form.chkAutoMatch.Checked = False
        ' Index 5 of the default list is Physics; with auto-match off, parsing must not change it.
        form.lstCategories.SelectedIndex = 5
        Parse(TOSSUPS)
        Assert.Equal("Physics", form.lstCategories.SelectedItem)
    End Sub

    <Fact>
    Public Sub ClearsBoxes()
        form.Show()
        form.txtPacket.Text = "packet"
        form.txtOutput.Text = "output"
        form.cmdClear.PerformClick()
        Assert.Equal("", form.txtOutput.Text)
        form.cmdClearPacket.PerformClick()
        Assert.Equal("", form.txtPacket.Text)
        form.txtPacket.Text = "packet"
        form.txtOutput.Text = "output"
        form.ClearAllToolStripMenuItem.PerformClick()
        ' Concatenating both boxes checks in one assertion that both are empty.
        Assert.Equal("", form.txtPacket.Text & form.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub LoadsCategoriesFileAtStartElseDefaults()
        form.Show()
        ' No file has been written yet, so the 23 defaults load, ending with Miscellaneous.
        Assert.Equal(23, form.lstCategories.Items.Count)
        Assert.Equal("Miscellaneous", form.lstCategories.Items(22))
        WriteCategories("Art;painter", "History;king")
        ' The file is written after the shared form was built, so a second Editor is needed to
        ' show it being read at start-up.
        Using other As New Editor()
            other.Show()
            Assert.Equal({"Art", "History"}, other.lstCategories.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub ReloadReplacesCategoriesWithFileOrDefaults()
        form.Show()
        WriteCategories("Art;painter", "History;siege")
        form.cmdCatReload.PerformClick()
        Assert.Equal({"Art", "History"}, form.lstCategories.Items.Cast(Of String)())
        ' "siege" is a keyword of History only in the reloaded file, so this match proves the
        ' keywords were reloaded too.
        Parse("1. The senator saw the siege.\par ANSWER: \ul Troy\ulnone\par ")
        Assert.Equal("History", form.lstCategories.SelectedItem)
        File.Delete(Path.Combine(dataDir, "categories.txt"))
        form.cmdCatReload.PerformClick()
        ' With the file gone, reloading falls back to the 23 defaults.
        Assert.Equal(23, form.lstCategories.Items.Count)
    End Sub
End Class
