' Dialog that appends a Report entry, holding a description and a file path, to a chosen XML
' report list. The list path comes from the checkbox default or the first file picker, and the
' report path from the second picker. The add button then loads the list, appends the entry, saves
' it and closes the dialog with OK.
Imports System.Xml
Public Class frmAddReport
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Select Case CheckBox1.Checked
            Case True
                ' Checking the box points at Default List.xml under the application folder;
                ' unchecking it leaves the text as it is.
                txtListLocation.Text = My.Application.Info.DirectoryPath & "\Reports lists\Default List.xml"

        End Select
    End Sub

    Private Sub btnAddReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddReport.Click
        ' Only the list path is required; empty description or location text still produces empty
        ' elements.
        If txtListLocation.Text = "" Then
            MsgBox("Select a list to the Report to")
            Exit Sub
        End If
        Dim ReportList As String = txtListLocation.Text

        Dim RepListXML As XmlDocument
        RepListXML = New XmlDocument
        ' With no resolver, Load does not fetch external DTDs or entities.
        RepListXML.XmlResolver = Nothing
        ' Load throws if the list file is missing or is not well-formed XML; the message is shown
        ' and the dialog stays open.
        Try
            RepListXML.Load(ReportList)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Dim Report As XmlNode = RepListXML.CreateElement("Report")
        ' The new Report is appended as the last child of the root, so existing entries keep their
        ' order.
        RepListXML.DocumentElement.AppendChild(Report)

        Dim RepDesc As XmlNode = RepListXML.CreateElement("Description")
        RepDesc.InnerText = txtRepDescription.Text
        Report.AppendChild(RepDesc)

        Dim RepLocation As XmlNode = RepListXML.CreateElement("Location")
        RepLocation.InnerText = txtRepLocation.Text
        Report.AppendChild(RepLocation)
        ' Save overwrites the same file with the whole document.
        RepListXML.Save(ReportList)

        txtRepDescription.Text = ""
        txtRepLocation.Text = ""
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnRepLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepLocation.Click
        If Me.OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtRepLocation.Text = OpenFileDialog2.FileName
        Else
            MsgBox("No File was Selected")
            Exit Sub
        End If
    End Sub

    Private Sub btnListLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnListLocation.Click
        ' Unchecking keeps the checkbox consistent with a browsed path.
        CheckBox1.Checked = False
        OpenFileDialog1.Filter = "xml File(*.xml)|*xml"
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath & "\Reports lists\"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtListLocation.Text = OpenFileDialog1.FileName
        Else
            MsgBox("No file was selected")
        End If
    End Sub
End Class
