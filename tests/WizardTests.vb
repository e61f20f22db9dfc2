Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>The wizard's screens and the checks of "Next", through the Main form as the program creates it.</summary>
Public Class WizardTests
    Inherits FormTest

    Private Sub AssertDetailsScreen()
        ' Each screen is checked both ways, so a control left visible from another screen fails
        ' the test.
        AssertScreen({form.NormalTitle, form.filetoshred, form.dirbutton, form.shredmethod, form.shredmethoddesc, form.Back1, form.Next2},
                     {form.title, form.titletext, form.Next1, form.SummaryBox1, form.ShredButton})
    End Sub

    <Fact>
    Public Sub StartShowsTheDetailsWithSingleOverwriteChosen()
        ' The details screen opens with Single Overwrite already chosen and its description filled
        ' in.
        form.Next1.PerformClick()

        AssertDetailsScreen()
        Assert.Equal("Single Overwrite", form.shredmethod.Text)
        Assert.StartsWith("Single Overwrite: This shredding method is a single overwrite", form.shredmethoddesc.Text)
    End Sub

    <Fact>
    Public Sub BackFromTheDetailsShowsTheWelcome()
        form.Next1.PerformClick()
        form.Back1.PerformClick()

        AssertScreen({form.title, form.titletext, form.Next1},
                     {form.NormalTitle, form.filetoshred, form.dirbutton, form.shredmethod, form.Back1, form.Next2})
    End Sub

    <Fact>
    Public Sub BrowsePutsTheChosenFileInTheBox()
        Dim chosen As String = NewFile("chosen.txt", "a")
        form.Next1.PerformClick()

        ' The file dialog is modal, so WhileModal's timer fills it in while PerformClick is
        ' blocked.
        WhileModal(AddressOf form.dirbutton.PerformClick,
                   Sub(dialog)
                       ' The exact type check skips controls derived from ComboBox. Among plain
                       ' ones it takes the first editable DropDown box, typing the full path there
                       ' before pressing Open.
                       Descendants(dialog).OfType(Of ComboBox)().First(Function(box) box.GetType() Is GetType(ComboBox) AndAlso box.DropDownStyle = ComboBoxStyle.DropDown).Text = chosen
                       Press(dialog, "Open")
                   End Sub)

        Assert.Equal(chosen, form.filetoshred.Text)
    End Sub

    <Theory>
    <InlineData("Single Overwrite", "a single overwrite of all bytes in a file with a single character.")>
    <InlineData("Double Overwrite", "followed by its opposite binary character")>
    <InlineData("DoD 5220 22-M", "It involves 3 overwrites of each character")>
    <InlineData("Extreme Overwrite", "performs the DoD 5220 22-M method twice")>
    Public Sub EachMethodShowsItsDescription(method As String, part As String)
        form.Next1.PerformClick()
        ' Setting SelectedItem alone must update the description, with no button press.
        form.shredmethod.SelectedItem = method

        Assert.StartsWith(method & ": This shredding method", form.shredmethoddesc.Text)
        Assert.Contains(part, form.shredmethoddesc.Text)
    End Sub

    <Fact>
    Public Sub NextChecksThePathAndTheTrialSizeBeforeTheSummary()
        Dim large As String = Path.Combine(folder, "large.bin")
        ' New Byte(599999) has 600,000 elements, because the bound is inclusive. That puts it over
        ' the limit, and the message reports it as " 600kb".
        File.WriteAllBytes(large, New Byte(599999) {})
        Dim small As String = NewFile("small.txt", "a")
        form.Next1.PerformClick()

        form.filetoshred.Text = ""
        ' The checks run in order: empty path, missing file, then too large. Each one shows a
        ' single box and keeps the details screen.
        Assert.Equal({"Nothing to Shred. You must enter a path before continuing."}, Answering(form.Next2, "OK"))
        AssertDetailsScreen()

        form.filetoshred.Text = Path.Combine(folder, "missing.txt")
        Assert.StartsWith("Invalid path entered", Answering(form.Next2, "OK").Single())
        AssertDetailsScreen()

        form.filetoshred.Text = large
        Dim trial As String = Answering(form.Next2, "OK").Single()
        Assert.StartsWith("File larger than Trial Version allows.", trial)
        Assert.Contains("The file you have selected is  600kb in size.", trial)
        AssertDetailsScreen()

        form.filetoshred.Text = small
        form.shredmethod.SelectedItem = "DoD 5220 22-M"
        ' Answering with no answers returns an empty list only when Next2 shows no box at all, so
        ' a valid path goes straight to the summary.
        Assert.Empty(Answering(form.Next2))
        Assert.True(form.SummaryBox1.Visible)
        Assert.Equal(small, form.filetoshredsummary.Text)
        Assert.Equal("DoD 5220 22-M", form.shredmethodsummary.Text)
        Assert.True(form.warning.Visible)
        Assert.True(form.ShredButton.Visible)
        Assert.False(form.Next2.Visible)
    End Sub

    <Fact>
    Public Sub BackFromTheSummaryShowsTheDetailsWithThePathKept()
        Dim small As String = NewFile("small.txt", "a")
        form.Next1.PerformClick()
        form.filetoshred.Text = small
        form.Next2.PerformClick()

        ' Back2 must hide the summary's warning and keep the path in the details box.
        form.Back2.PerformClick()

        AssertDetailsScreen()
        Assert.False(form.warning.Visible)
        Assert.Equal(small, form.filetoshred.Text)
    End Sub
End Class
