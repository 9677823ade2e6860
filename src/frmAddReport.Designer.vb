<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddReport))
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.txtListLocation = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtRepDescription = New System.Windows.Forms.TextBox
        Me.txtRepLocation = New System.Windows.Forms.TextBox
        Me.btnAddReport = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnRepLocation = New System.Windows.Forms.Button
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.btnListLocation = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(27, 12)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(148, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Add Report to Default List"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'txtListLocation
        '
        Me.txtListLocation.Location = New System.Drawing.Point(27, 54)
        Me.txtListLocation.Name = "txtListLocation"
        Me.txtListLocation.Size = New System.Drawing.Size(169, 20)
        Me.txtListLocation.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "xml files|*.xml"
        '
        'txtRepDescription
        '
        Me.txtRepDescription.Location = New System.Drawing.Point(27, 121)
        Me.txtRepDescription.Name = "txtRepDescription"
        Me.txtRepDescription.Size = New System.Drawing.Size(169, 20)
        Me.txtRepDescription.TabIndex = 1
        '
        'txtRepLocation
        '
        Me.txtRepLocation.Location = New System.Drawing.Point(27, 167)
        Me.txtRepLocation.Name = "txtRepLocation"
        Me.txtRepLocation.Size = New System.Drawing.Size(169, 20)
        Me.txtRepLocation.TabIndex = 2
        '
        'btnAddReport
        '
        Me.btnAddReport.Location = New System.Drawing.Point(84, 209)
        Me.btnAddReport.Name = "btnAddReport"
        Me.btnAddReport.Size = New System.Drawing.Size(75, 23)
        Me.btnAddReport.TabIndex = 3
        Me.btnAddReport.Text = "Add"
        Me.btnAddReport.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "List Location"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(27, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Report Description"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 151)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Report Location"
        '
        'btnRepLocation
        '
        Me.btnRepLocation.Location = New System.Drawing.Point(202, 164)
        Me.btnRepLocation.Name = "btnRepLocation"
        Me.btnRepLocation.Size = New System.Drawing.Size(26, 23)
        Me.btnRepLocation.TabIndex = 5
        Me.btnRepLocation.Text = "--"
        Me.btnRepLocation.UseVisualStyleBackColor = True
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "rpt files|*.rpt"
        '
        'btnListLocation
        '
        Me.btnListLocation.Location = New System.Drawing.Point(202, 51)
        Me.btnListLocation.Name = "btnListLocation"
        Me.btnListLocation.Size = New System.Drawing.Size(26, 23)
        Me.btnListLocation.TabIndex = 7
        Me.btnListLocation.Text = "--"
        Me.btnListLocation.UseVisualStyleBackColor = True
        '
        'frmAddReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(243, 244)
        Me.Controls.Add(Me.btnListLocation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRepLocation)
        Me.Controls.Add(Me.btnAddReport)
        Me.Controls.Add(Me.txtRepLocation)
        Me.Controls.Add(Me.txtRepDescription)
        Me.Controls.Add(Me.txtListLocation)
        Me.Controls.Add(Me.CheckBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddReport"
        Me.Text = "Add Report To List"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtListLocation As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtRepDescription As System.Windows.Forms.TextBox
    Friend WithEvents txtRepLocation As System.Windows.Forms.TextBox
    Friend WithEvents btnAddReport As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnRepLocation As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnListLocation As System.Windows.Forms.Button
End Class
