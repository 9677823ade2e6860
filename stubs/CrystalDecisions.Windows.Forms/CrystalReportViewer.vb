' Stand-in for the outside report viewer control, which no registry serves. It renders no report:
' it opens the report file set as ReportSource and shows the file's name in its area.
Namespace CrystalDecisions.Windows.Forms
    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly lblReport As New System.Windows.Forms.Label
        Private source As Object

        Public Sub New()
            lblReport.Dock = System.Windows.Forms.DockStyle.Fill
            lblReport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            Controls.Add(lblReport)
        End Sub

        Public Property ActiveViewIndex As Integer
        Public Property DisplayGroupTree As Boolean
        Public Property SelectionFormula As String
        Public Property ViewTimeSelectionFormula As String

        ' A report file's path opens that file, so one that can't be opened raises its IO error;
        ' Nothing clears the viewer.
        Public Property ReportSource As Object
            Get
                Return source
            End Get
            Set(ByVal value As Object)
                If value Is Nothing Then
                    lblReport.Text = ""
                Else
                    System.IO.File.OpenRead(CStr(value)).Close()
                    lblReport.Text = System.IO.Path.GetFileName(CStr(value))
                End If
                source = value
            End Set
        End Property
    End Class
End Namespace
