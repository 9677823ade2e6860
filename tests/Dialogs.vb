Imports System.IO
Imports System.Reflection
Imports Xunit

' Helpers for the tests: the lists folder beside the program, and a driver for the modal dialogs
' the program opens.
Public Module Dialogs
    Public ReadOnly ListsFolder As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Reports lists")

    ' Writes a list file into the lists folder from pairs of description and location.
    Public Function WriteList(ByVal name As String, ByVal ParamArray pairs() As String) As String
        Dim file As String = Path.Combine(ListsFolder, name & ".xml")
        Dim reports As String = ""
        For i As Integer = 0 To pairs.Length - 1 Step 2
            reports &= "<Report><Description>" & pairs(i) & "</Description><Location>" & pairs(i + 1) & "</Location></Report>"
        Next
        IO.File.WriteAllText(file, "<?xml version=""1.0"" encoding=""utf-8""?><Reports>" & reports & "</Reports>")
        Return file
    End Function

    ' Each Report of a list file as "description|location".
    Public Function ReadList(ByVal file As String) As String()
        Return XDocument.Load(file).Descendants("Report").Select(Function(r) r.Elements().First().Value & "|" & r.Elements().Last().Value).ToArray()
    End Function

    Public Function NodeTexts(ByVal main As frmMain) As String()
        Return main.tvReports.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    ' Runs trigger while a timer answers the modal dialogs it opens: a message box is closed and its
    ' text returned, any other dialog gets the next answer in turn. An answer that fails closes its
    ' dialog and fails the test.
    Public Function Drive(ByVal trigger As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim messages As New List(Of String)
        Dim answered As Form = Nothing
        Dim failure As Exception = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                       If top Is answered Then Return
                                       answered = top
                                       If top Is Nothing Then Return
                                       Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If text IsNot Nothing Then
                                           messages.Add(CStr(text.GetValue(top)))
                                           top.Close()
                                       ElseIf pending.Count > 0 Then
                                           Dim answer As Action(Of Form) = pending.Dequeue()
                                           top.BeginInvoke(New MethodInvoker(Sub()
                                                                                 Try
                                                                                     answer(top)
                                                                                 Catch ex As Exception
                                                                                     failure = ex
                                                                                     top.Close()
                                                                                 End Try
                                                                             End Sub))
                                       Else
                                           top.Close()
                                       End If
                                   End Sub
            timer.Start()
            trigger()
        End Using
        Assert.Null(failure)
        Assert.Empty(pending)
        Return messages
    End Function

    ' Answers a file dialog with a path, by its file name box and its Open or Save button.
    Public Function ChooseFile(ByVal file As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(box) box.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function
End Module
