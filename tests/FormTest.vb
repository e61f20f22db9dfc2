Imports System.IO
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A shown Main form, as the program creates it, and an empty folder for the test's files.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Friend ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Friend ReadOnly form As New Main()

    Protected Sub New()
        Directory.CreateDirectory(folder)
        form.Show()
    End Sub

    ''' <summary>Writes a file of that text in the test's folder and returns its path.</summary>
    Friend Function NewFile(name As String, text As String) As String
        Dim created As String = Path.Combine(folder, name)
        File.WriteAllText(created, text)
        Return created
    End Function

    ''' <summary>Asserts which of the form's controls a screen shows and which it hides.</summary>
    Friend Shared Sub AssertScreen(shown As Control(), hidden As Control())
        For Each control As Control In shown
            Assert.True(control.Visible, control.Name)
        Next
        For Each control As Control In hidden
            Assert.False(control.Visible, control.Name)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub
End Class
