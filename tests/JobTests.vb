Imports System.IO
Imports Xunit

' One test a job of ../shared/JOBS.md, each through frmMain made and shown as the program does,
' then the rules the jobs rest on. Each test writes its own lists and the shipped ones come back.
Public Class JobTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run in declaration order, so this reads the shipped list before
    ''' defaultList below overwrites it, and Dispose writes this text back afterwards.
    ''' </summary>
    Private ReadOnly shipped As String = File.ReadAllText(Path.Combine(ListsFolder, "Default List.xml"))
    ''' <summary>
    ''' The constructor creates both report files empty because the viewer's ReportSource setter
    ''' only opens the file, so their content never matters.
    ''' </summary>
    Private ReadOnly report As String = Path.Combine(ListsFolder, "Sales.rpt")
    Private ReadOnly otherReport As String = Path.Combine(ListsFolder, "Costs.rpt")
    ''' <summary>
    ''' Default List.xml now holds Sales then Costs, and the full path returned is what tests
    ''' compare with curList and read back with ReadList.
    ''' </summary>
    Private ReadOnly defaultList As String = WriteList("Default List", "Sales", report, "Costs", otherReport)
    ''' <summary>
    ''' Stock's location does not exist, which is how the view test gets an error message.
    ''' </summary>
    Private ReadOnly secondList As String = WriteList("Second", "Stock", "/nowhere/Stock.rpt")
    Private ReadOnly main As New frmMain

    Public Sub New()
        File.WriteAllText(report, "")
        File.WriteAllText(otherReport, "")
        ' Show runs under Drive with no answers, so any message box raised while the form starts
        ' is closed and collected; an empty result means the default list loaded without
        ' complaint.
        Assert.Empty(Drive(AddressOf main.Show))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
        ' Every file in the lists folder is deleted, including reports and lists a test added such
        ' as New.xml or Broken.xml, and then only the shipped default list is written back.
        For Each file As String In Directory.GetFiles(ListsFolder)
            IO.File.Delete(file)
        Next
        IO.File.WriteAllText(Path.Combine(ListsFolder, "Default List.xml"), shipped)
    End Sub

    <Fact()> Public Sub StartLoadsDefaultListAndListsEveryList()
        ' Nodes follow the list's Report order: each node's Text holds the description and its
        ' Name holds the location.
        Assert.Equal({"Sales", "Costs"}, NodeTexts(main))
        Assert.Equal(report, main.tvReports.Nodes(0).Name)
        ' The list names are sorted before comparing, so the order in which the combo box got them
        ' does not matter.
        Assert.Equal({"Default List", "Second"}, main.cmbLists.Items.Cast(Of String)().OrderBy(Function(s) s).ToArray())
        Assert.Equal("Default List", main.cmbLists.SelectedItem)
    End Sub

    <Fact()> Public Sub SwitchListLoadsTheChosenList()
        main.cmbLists.SelectedItem = "Second"
        Assert.Equal({"Stock"}, NodeTexts(main))
        ' curList may be relative, so it is normalized before comparing with the full path.
        Assert.Equal(secondList, Path.GetFullPath(main.curList))
    End Sub

    <Fact()> Public Sub ViewReportShowsItOrTheErrorOfAMissingFile()
        main.tvReports.SelectedNode = main.tvReports.Nodes(0)
        ' Selecting a node alone loads its Name into the viewer and shows that path in Label2.
        Assert.Equal(report, main.CrystalReportViewer1.ReportSource)
        Assert.Equal(report, main.Label2.Text)
        main.tvFill(secondList)
        ' The viewer's setter raises an IO error for the missing path, and the one message box
        ' must name that path.
        Dim messages As List(Of String) = Drive(Sub() main.tvReports.SelectedNode = main.tvReports.Nodes(0))
        Assert.Contains("/nowhere/Stock.rpt", Assert.Single(messages))
    End Sub

    <Fact()> Public Sub NewReportListCopiesTheTemplateAndAddsToIt()
        Dim newList As String = Path.Combine(ListsFolder, "New.xml")
        ' The save dialog gets New.xml, then the Add Report dialog adds Profit, so a new list
        ' holding only Profit shows that it started with no reports.
        Dim messages As List(Of String) = Drive(Sub() main.ToolStripMenuItem2.PerformClick(),
            ChooseFile(newList), Sub(dialog) AddReport(dialog, "Profit", report))
        Assert.Empty(messages)
        Assert.True(Directory.Exists(main.SaveFileDialog1.InitialDirectory))
        Assert.Equal({"Profit|" & report}, ReadList(newList))
        Assert.Equal({"Profit"}, NodeTexts(main))
        Assert.Contains("New", main.cmbLists.Items.Cast(Of String)())
    End Sub

    <Fact()> Public Sub ChangeCurrentListLoadsTheChosenOneAndCancelKeepsIt()
        Drive(Sub() main.ReportListToolStripMenuItem.PerformClick(), ChooseFile(secondList))
        Assert.Equal(secondList, main.curList)
        Assert.Equal({"Stock"}, NodeTexts(main))
        ' Closing the open dialog stands for Cancel: curList and the tree must stay as they were.
        Drive(Sub() main.ReportListToolStripMenuItem.PerformClick(), Sub(dialog) dialog.Close())
        Assert.Equal(secondList, main.curList)
        Assert.Equal({"Stock"}, NodeTexts(main))
        ' A copy outside the lists folder shows that a list chosen anywhere becomes current, so
        ' Add Report appends to it rather than to the default list.
        Dim outside As String = Path.Combine(Path.GetTempPath(), "Second.xml")
        File.Copy(secondList, outside, True)
        Drive(Sub() main.ReportListToolStripMenuItem.PerformClick(), ChooseFile(outside))
        Drive(Sub() main.ToolStripMenuItem1.PerformClick(), Sub(dialog) AddReport(dialog, "Profit", report))
        Assert.Equal({"Stock", "Profit"}, NodeTexts(main))
        File.Delete(outside)
    End Sub

    <Fact()> Public Sub AddReportAppendsToTheDefaultListOrAsksForAList()
        ' After each message box closes, the topmost dialog gets the next answer: an empty
        ' location gives the first message, a missing file the second, and the third attempt adds
        ' Profit.
        Dim messages As List(Of String) = Drive(Sub() main.ToolStripMenuItem1.PerformClick(),
            Sub(dialog)
                Dim addDialog As frmAddReport = dialog
                Assert.True(addDialog.CheckBox1.Checked)
                Assert.Equal(main.curList, addDialog.txtListLocation.Text)
                addDialog.txtListLocation.Text = ""
                addDialog.btnAddReport.PerformClick()
            End Sub,
            Sub(dialog)
                Dim addDialog As frmAddReport = dialog
                addDialog.txtListLocation.Text = Path.Combine(ListsFolder, "Missing.xml")
                addDialog.btnAddReport.PerformClick()
            End Sub,
            Sub(dialog)
                Dim addDialog As frmAddReport = dialog
                ' Toggling the box must restore the current list's path, since Profit is expected
                ' in defaultList after the Missing.xml attempt.
                addDialog.CheckBox1.Checked = False
                addDialog.CheckBox1.Checked = True
                AddReport(dialog, "Profit", report)
            End Sub)
        Assert.Equal("Select a list to the Report to", messages(0))
        Assert.Contains("Missing.xml", messages(1))
        Assert.Equal({"Sales|" & report, "Costs|" & otherReport, "Profit|" & report}, ReadList(defaultList))
        Assert.Equal({"Sales", "Costs", "Profit"}, NodeTexts(main))
    End Sub

    <Fact()> Public Sub RemoveTakesEveryEntryOfTheSelectedNameAndLocationOnly()
        ' The entries are (Sales, report), (Sales, otherReport), (Sales, report) and (Costs,
        ' report); only those matching both the node's text and name, the first and third, should
        ' go.
        WriteList("Default List", "Sales", report, "Sales", otherReport, "Sales", report, "Costs", report)
        main.tvFill(defaultList)
        ' With no node selected, this menu item must leave all four entries in place.
        main.RemoveSelectedReportToolStripMenuItem1.PerformClick()
        Assert.Equal(4, ReadList(defaultList).Length)
        main.tvReports.SelectedNode = main.tvReports.Nodes(0)
        main.RemoveSelectedReportToolStripMenuItem.PerformClick()
        Assert.Equal({"Sales|" & otherReport, "Costs|" & report}, ReadList(defaultList))
        Assert.Equal({"Sales", "Costs"}, NodeTexts(main))
    End Sub

    <Fact()> Public Sub ModifyReplacesTheSelectedEntryOrAsksForOne()
        ' The message keeps its trailing space, and since Drive is given no answers, no other
        ' dialog may open.
        Assert.Equal({"Choose Report "}, Drive(Sub() main.ModifySelectedReportToolStripMenuItem1.PerformClick()))
        main.tvReports.SelectedNode = main.tvReports.Nodes(0)
        Drive(Sub() main.ModifySelectedReportToolStripMenuItem.PerformClick(), Sub(dialog) dialog.Close())
        Assert.Equal({"Sales|" & report, "Costs|" & otherReport}, ReadList(defaultList))
        main.tvReports.SelectedNode = main.tvReports.Nodes(0)
        Dim messages As List(Of String) = Drive(Sub() main.ModifySelectedReportToolStripMenuItem.PerformClick(),
            Sub(dialog)
                Dim modifyDialog As frmAddReport = dialog
                Assert.Equal("Modify", modifyDialog.btnAddReport.Text)
                Assert.Equal("Sales", modifyDialog.txtRepDescription.Text)
                Assert.Equal(report, modifyDialog.txtRepLocation.Text)
                ' The old entry is removed and the new one appended, so Costs moves ahead of Sales
                ' 2026 in both the file and the tree.
                AddReport(dialog, "Sales 2026", report)
            End Sub)
        Assert.Empty(messages)
        Assert.Equal({"Costs|" & otherReport, "Sales 2026|" & report}, ReadList(defaultList))
        Assert.Equal({"Costs", "Sales 2026"}, NodeTexts(main))
    End Sub

    <Fact()> Public Sub ExitClosesTheMainWindow()
        main.ExitToolStripMenuItem.PerformClick()
        ' Closing a form that was shown modelessly disposes it.
        Assert.True(main.IsDisposed)
    End Sub

    <Fact()> Public Sub AListIsReadFromEachReportsFirstAndLastChildOrGivesAMessage()
        ' The Lists wrapper and the Owner element between Description and Location check that
        ' Report elements are found at any depth and only their first and last children are read.
        File.WriteAllText(secondList, "<Lists><Reports><Report><Description>Stock</Description><Owner>Ann</Owner><Location>/s.rpt</Location></Report></Reports></Lists>")
        main.tvFill(secondList)
        Assert.Equal({"Stock"}, NodeTexts(main))
        Assert.Equal("/s.rpt", main.tvReports.Nodes(0).Name)
        ' Malformed XML and a missing file (Nothing means delete) must each give one message and
        ' an empty tree while curList still takes the attempted path.
        For Each broken As String In {"<Reports><Report>", Nothing}
            Dim list As String = Path.Combine(ListsFolder, "Broken.xml")
            If broken IsNot Nothing Then File.WriteAllText(list, broken) Else File.Delete(list)
            Dim messages As List(Of String) = Drive(Sub() main.tvFill(list))
            Assert.Equal({"Please Change the current list from the Main form First"}, messages)
            Assert.Empty(main.tvReports.Nodes)
            Assert.Equal(list, main.curList)
        Next
    End Sub

    ' Fills in the Add Report dialog and presses its button.
    Private Sub AddReport(ByVal dialog As frmAddReport, ByVal description As String, ByVal location As String)
        dialog.txtRepDescription.Text = description
        dialog.txtRepLocation.Text = location
        ' The button is pressed only after both fields are set, because the click reads them.
        dialog.btnAddReport.PerformClick()
    End Sub
End Class
