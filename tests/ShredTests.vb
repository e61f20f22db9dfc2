Imports System.IO
Imports System.Runtime.InteropServices
Imports Xunit

''' <summary>
''' The shred and its error paths, through the Main form as the program creates it. Every file
''' stays under the trial's 500,000 bytes.
''' </summary>
Public Class ShredTests
    Inherits FormTest

    Private Const Size As Integer = 4096
    Private ReadOnly victim As String = Path.Combine(folder, "victim.txt")

    ''' <summary>
    ''' Binds POSIX link(2), which returns 0 on success and gives the file a second name that shares
    ''' its data.
    ''' </summary>
    <DllImport("libc", SetLastError:=True)>
    Private Shared Function link(existing As String, created As String) As Integer
    End Function

    ''' <summary>Writes the file, then takes the wizard to the summary with that method.</summary>
    Private Sub ToSummary(method As String)
        ' WriteAllText's default UTF-8 encoding stores each 'a' as one byte, so the file is
        ' exactly Size bytes.
        File.WriteAllText(victim, New String("a"c, Size))
        ' Next1 must come first, because filetoshred and shredmethod are set on the details screen
        ' and Next2 then runs its checks.
        form.Next1.PerformClick()
        form.filetoshred.Text = victim
        form.shredmethod.SelectedItem = method
        form.Next2.PerformClick()
        Assert.True(form.ShredButton.Visible)
    End Sub

    ''' <summary>
    ''' A lastByte of -1 marks methods with no single final byte to expect; for them only the
    ''' absence of zero bytes is checked. For Single Overwrite, all 4,096 bytes must equal 88.
    ''' </summary>
    <Theory>
    <InlineData("Single Overwrite", 1, 88)>
    <InlineData("Double Overwrite", 2, 167)>
    <InlineData("DoD 5220 22-M", 3, -1)>
    <InlineData("Extreme Overwrite", 7, -1)>
    Public Sub ShredOverwritesEachPassThenRenamesAndDeletes(method As String, passes As Integer, lastByte As Integer)
        ToSummary(method)
        Dim kept As String = Path.Combine(folder, "kept")
        ' The hard link keeps the overwritten data readable after the victim's name is renamed and
        ' deleted.
        Assert.Equal(0, link(victim, kept))

        ' The first box is answered Yes to confirm and the second OK, so texts.Last() is the
        ' closing message.
        Dim texts As List(Of String) = Answering(form.ShredButton, "Yes", "OK")

        Assert.False(File.Exists(victim))
        ' No renamed .DEL file may be left behind.
        Assert.Empty(Directory.GetFiles(folder, "*.DEL"))
        Assert.Equal("Shredding Completed Successfully!", texts.Last())
        ' With 3 passes, "Pass 1 of 3 ", "Pass 2 of 3 " and "Pass 3 of 3 " must all appear in the
        ' status text at the end.
        For pass As Integer = 1 To passes
            Assert.Contains("Pass " & pass & " of " & passes & " ", form.shredprogressstatus.Text)
        Next
        Assert.Equal(100, form.pb.Value)
        Assert.True(form.Back3.Visible)
        ' Reads through the hard link; the length check shows the passes overwrote the file in
        ' place without truncating it.
        Dim left As Byte() = File.ReadAllBytes(kept)
        Assert.Equal(Size, left.Length)
        If lastByte < 0 Then
            Assert.DoesNotContain(CByte(0), left)
        Else
            Assert.All(left, Sub(b) Assert.Equal(lastByte, b))
        End If
    End Sub

    <Fact>
    Public Sub AnsweringNoLeavesTheSummaryAndTheFile()
        ToSummary("Single Overwrite")

        ' Only one box is expected, and answering No must leave both the screen and the contents
        ' unchanged.
        Answering(form.ShredButton, "No")

        Assert.True(form.SummaryBox1.Visible)
        Assert.True(form.ShredButton.Visible)
        Assert.Equal(New String("a"c, Size), File.ReadAllText(victim))
    End Sub

    <Fact>
    Public Sub FileGoneAfterTheSummaryIsAnInvalidPath()
        ToSummary("Single Overwrite")
        File.Delete(victim)

        ' texts(1) is the box after the confirmation, and it holds the error.
        Dim texts As List(Of String) = Answering(form.ShredButton, "Yes", "OK")

        Assert.StartsWith("Invalid path entered", texts(1))
        Assert.True(form.ShredButton.Enabled)
    End Sub

    <Fact>
    Public Sub FileInUseIsNotShredded()
        ToSummary("Single Overwrite")
        Dim texts As List(Of String)
        ' FileShare.None holds an exclusive lock until Using ends, covering the whole click and
        ' its boxes.
        Using held As New FileStream(victim, FileMode.Open, FileAccess.Read, FileShare.None)
            texts = Answering(form.ShredButton, "Yes", "OK")
        End Using

        Assert.StartsWith("The file you selected is already in use", texts(1))
        Assert.True(File.Exists(victim))
    End Sub

    <Fact>
    Public Sub StartOverShowsTheWelcomeThenKeepsThePath()
        ToSummary("Single Overwrite")
        Answering(form.ShredButton, "Yes", "OK")

        ' After the shred, Back3 returns to the welcome screen and must hide the progress status.
        form.Back3.PerformClick()
        AssertScreen({form.title, form.titletext, form.Next1}, {form.shredprogressstatus})

        ' Passing the welcome screen again must not clear the earlier path.
        form.Next1.PerformClick()
        Assert.Equal(victim, form.filetoshred.Text)
    End Sub
End Class
