''' <summary>
''' Lists the reports in an XML list file as a tree and shows the selected one in a Crystal Reports
''' viewer. curList holds the path of the list being shown and is shared by every method. tvFill
''' sets curList and rebuilds the tree from the file. Adding, modifying and removing entries change
''' the file through frmAddReport or delReport, then call tvFill again. fillCmb fills the combo box
''' with the lists folder's files, and a selection there reloads the tree through
''' SelectedIndexChanged.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Path of the list shown now; tvFill and the combo handler set it, while add, modify, delete
    ''' and fillCmb read it.
    ''' </summary>
    Public curList As String
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Call addReport()
    End Sub

    Public Sub tvFill(ByVal xmlListLocation As String)
        ' curList is set before the load is tried, so it keeps the requested path even when the
        ' file fails to load.
        curList = xmlListLocation
        Dim RepName As String
        Dim RepLocation As String
        Try
            ' Tree, viewer and label are cleared first, so a failed load leaves them empty rather
            ' than still showing the previous list.
            tvReports.Nodes.Clear()
            CrystalReportViewer1.ReportSource = Nothing
            Label2.Text = ""

            Dim xmlDoc As New Xml.XmlDocument()
            xmlDoc.Load(xmlListLocation)
            Dim xmlNodeList As Xml.XmlNodeList
            xmlNodeList = xmlDoc.SelectNodes("//Report")
            ' Get the nodes in the xml
            Dim xmlNode As Xml.XmlNode
            For Each xmlNode In xmlNodeList
                ' A Report element's first child gives the node's Text and its last child gives
                ' the node's key (Name). Example: children "Sales" and "C:\r\sales.rpt" give a
                ' node showing Sales with key C:\r\sales.rpt. With one child, both values are the
                ' same text.
                RepName = xmlNode.FirstChild.InnerText
                RepLocation = xmlNode.LastChild.InnerText
                tvReports.Nodes.Add(RepLocation, RepName)
            Next
        Catch ex As Exception
            ' A missing file, malformed XML or a Report with no children all end here with this
            ' one message, and any nodes already added stay in the tree.
            MsgBox("Please Change the current list from the Main form First")
        End Try
    End Sub

    Private Sub addReport()
        Dim FormAddReport As New frmAddReport
        FormAddReport.txtListLocation.Text = curList
        ' This is an exact string comparison, so the same file reached by a differently written
        ' path still clears the box.
        If curList <> My.Application.Info.DirectoryPath + "\Reports lists\Default List.xml" Then FormAddReport.CheckBox1.Checked = False
        ' The dialog is modal, so the tree and combo box are rebuilt only after it closes, from
        ' whatever it wrote.
        FormAddReport.ShowDialog()
        tvFill(curList)
        fillCmb()
    End Sub

    Private Sub delReport(ByVal nodeText As String, ByVal nodeName As String)
        Dim xmlDoc As New System.Xml.XmlDocument()
        xmlDoc.Load(curList)
        Dim xmlNodeList As Xml.XmlNodeList
        xmlNodeList = xmlDoc.SelectNodes("//Report")
        ' Get the nodes in the xml
        Dim xmlNode As Xml.XmlNode
        Dim DelRepName As String
        Dim DelRepLocation As String
        For Each xmlNode In xmlNodeList
            DelRepName = xmlNode.FirstChild.InnerText
            DelRepLocation = xmlNode.LastChild.InnerText
            ' The description and location come from a tree node's Text and Name, the same values
            ' tvFill took from the first and last child.
            If nodeText = DelRepName And nodeName = DelRepLocation Then
                ' Each entry is removed from its own parent, at any depth. Every entry matching
                ' both name and location goes, and the file is saved even if none matched.
                xmlNode.ParentNode.RemoveChild(xmlNode)
            End If
        Next
        xmlDoc.Save(curList)
    End Sub

    Private Sub fillCmb()
        Dim prefixLength As Integer
        Dim pathLength As Integer
        Dim listFile As String
        Dim listFiles As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Computer.FileSystem.GetFiles( _
                                                   (My.Application.Info.DirectoryPath + "\Reports lists\"), FileIO.SearchOption.SearchTopLevelOnly, "*.xml")
        cmbLists.Items.Clear()
        For Each listFile In listFiles
            ' Only .xml files directly in the lists folder are listed, by file name without
            ' extension.
            prefixLength = Len(My.Application.Info.DirectoryPath + "\Reports lists\")
            pathLength = Len(listFile)
            ' Each returned path is the folder prefix, the list's name and ".xml", which is
            ' dropped. Example: prefixLength = 22 and pathLength = 37 gives Substring(22, 11).
            cmbLists.Items.Add(listFile.Substring(prefixLength, pathLength - prefixLength - 4))
        Next
        Dim listName As String = IO.Path.GetFileNameWithoutExtension(curList)
        ' The current list is selected by its file name only when it lies in the lists folder.
        ' Setting SelectedItem to an item in the list raises SelectedIndexChanged, which reloads
        ' the tree.
        If IO.Path.GetFullPath(My.Application.Info.DirectoryPath + "\Reports lists\" & listName & ".xml") = IO.Path.GetFullPath(curList) Then cmbLists.SelectedItem = listName
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' tvFill runs first so that curList holds the default path when fillCmb compares it. The
        ' selection made in fillCmb then reloads this same list a second time.
        Call tvFill(My.Application.Info.DirectoryPath + "\Reports lists\Default List.xml")
        fillCmb()
    End Sub
    Private Sub tvReports_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvReports.AfterSelect
        Try
            ' The report file's path, as stored in the node key, is given to the viewer and shown
            ' in the label.
            CrystalReportViewer1.ReportSource = tvReports.SelectedNode.Name
            Label2.Text = tvReports.SelectedNode.Name
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        SaveFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath + "\Reports lists\"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim NewListLocation As String = SaveFileDialog1.FileName
            Try
                ' File.Copy does not overwrite, so choosing an existing file throws and the error
                ' is shown. Otherwise the new list starts as a copy of the template, and the add
                ' dialog opens at once.
                IO.File.Copy((My.Application.Info.DirectoryPath + "\Templates\listTemplate.xml"), NewListLocation)
                Call tvFill(NewListLocation)
                Call addReport()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' The combo box is refilled even when the save dialog was cancelled.
        fillCmb()
    End Sub

    Private Sub ReportListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportListToolStripMenuItem.Click
        OpenFileDialog1.Filter = "XML file (*.xml)|*.xml"
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath + "\Reports lists\"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Call tvFill(OpenFileDialog1.FileName)
        End If
        ' After a file is opened, curList already names it, so this loads it again. On cancel, the
        ' current list is reloaded.
        Call tvFill(curList)
    End Sub

    Private Sub RemoveSelectedReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedReportToolStripMenuItem1.Click, RemoveSelectedReportToolStripMenuItem.Click
        If tvReports.SelectedNode Is Nothing Then Exit Sub
        Call delReport(tvReports.SelectedNode.Text, tvReports.SelectedNode.Name)
        Call tvFill(curList)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ModifySelectedReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifySelectedReportToolStripMenuItem1.Click, ModifySelectedReportToolStripMenuItem.Click
        Try
            Dim frmMod As New frmAddReport
            frmMod.txtListLocation.Text = curList
            ' With no selected node this throws, and the catch below shows "Choose Report" before
            ' any file is read or changed.
            frmMod.txtRepDescription.Text = tvReports.SelectedNode.Text
            frmMod.txtRepLocation.Text = tvReports.SelectedNode.Name
            frmMod.btnAddReport.Text = "Modify"
            ' The entry is taken out before the dialog adds the new one; a dialog closed without
            ' Modify puts the list file back as it was.
            Dim oldList As Byte() = IO.File.ReadAllBytes(curList)
            Call delReport(frmMod.txtRepDescription.Text, frmMod.txtRepLocation.Text)
            If frmMod.ShowDialog() <> Windows.Forms.DialogResult.OK Then IO.File.WriteAllBytes(curList, oldList)
            ' The tree is reloaded from the path in the dialog's list box as it stands when the
            ' dialog closes, and tvFill makes that path the current list.
            Call tvFill(frmMod.txtListLocation.Text)
        Catch ex As Exception
            MessageBox.Show("Choose Report ")
        End Try

    End Sub

    Private Sub cmbLists_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLists.SelectedIndexChanged
        ' The path is rebuilt from the lists folder and the selected name, so a list opened from
        ' elsewhere is replaced by the folder's file of that name.
        curList = My.Application.Info.DirectoryPath + "\Reports lists\" & cmbLists.SelectedItem & ".xml"
        Call tvFill(curList)
    End Sub

End Class
