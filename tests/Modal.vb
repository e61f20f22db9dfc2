Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers what an action shows modally, as a user would. Under Mono a MsgBox or a file dialog is a
''' form in Application.OpenForms, so a Windows Forms timer that runs while it is modal can read it
''' and press its buttons.
''' </summary>
Friend Module Modal
    Private ReadOnly MessageText As FieldInfo = GetType(Form).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm").GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>Runs action; each modal form it opens is handed once to handle.</summary>
    Sub WhileModal(action As Action, handle As Action(Of Form))
        Dim seen As New HashSet(Of Form)
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each shown As Form In Application.OpenForms
                        If shown.Modal AndAlso shown.Visible AndAlso seen.Add(shown) Then
                            handle(shown)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            action()
        End Using
    End Sub

    ''' <summary>Clicks button, answering each MsgBox with the next answer; returns the texts shown.</summary>
    Function Answering(button As Button, ParamArray answers As String()) As List(Of String)
        Dim texts As New List(Of String)
        WhileModal(AddressOf button.PerformClick,
                   Sub(box)
                       texts.Add(CStr(MessageText.GetValue(box)))
                       Dim wanted As String = If(texts.Count <= answers.Length, answers(texts.Count - 1), "OK")
                       Press(box, wanted)
                   End Sub)
        Return texts
    End Function

    ''' <summary>Clicks the button of that text in a modal form; the first one if none has it.</summary>
    Sub Press(shown As Form, text As String)
        Dim buttons As List(Of Button) = Descendants(shown).OfType(Of Button)().ToList()
        Dim chosen As Button = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = text), buttons.First())
        chosen.PerformClick()
    End Sub

    Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function
End Module
