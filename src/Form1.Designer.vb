<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Start = New System.Windows.Forms.Button()
        Me.lb2 = New System.Windows.Forms.Label()
        Me.lbref = New System.Windows.Forms.Label()
        Me.open = New System.Windows.Forms.Button()
        Me.gb_refdrawings = New System.Windows.Forms.GroupBox()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.drwname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.gbbusy = New System.Windows.Forms.GroupBox()
        Me.gb_refdrawings.SuspendLayout()
        Me.gbbusy.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "DRAWINGS IN PROJECT = "
        '
        'Start
        '
        Me.Start.Location = New System.Drawing.Point(15, 83)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(295, 23)
        Me.Start.TabIndex = 2
        Me.Start.Text = "START SEARCH"
        Me.Start.UseVisualStyleBackColor = True
        '
        'lb2
        '
        Me.lb2.AutoSize = True
        Me.lb2.Location = New System.Drawing.Point(12, 120)
        Me.lb2.Name = "lb2"
        Me.lb2.Size = New System.Drawing.Size(28, 13)
        Me.lb2.TabIndex = 3
        Me.lb2.Text = "......."
        '
        'lbref
        '
        Me.lbref.AutoSize = True
        Me.lbref.Location = New System.Drawing.Point(12, 148)
        Me.lbref.Name = "lbref"
        Me.lbref.Size = New System.Drawing.Size(28, 13)
        Me.lbref.TabIndex = 4
        Me.lbref.Text = "......."
        '
        'open
        '
        Me.open.Enabled = False
        Me.open.Location = New System.Drawing.Point(12, 168)
        Me.open.Name = "open"
        Me.open.Size = New System.Drawing.Size(620, 37)
        Me.open.TabIndex = 5
        Me.open.Text = "OPEN "
        Me.open.UseVisualStyleBackColor = True
        '
        'gb_refdrawings
        '
        Me.gb_refdrawings.Controls.Add(Me.ListView1)
        Me.gb_refdrawings.Location = New System.Drawing.Point(313, 9)
        Me.gb_refdrawings.Name = "gb_refdrawings"
        Me.gb_refdrawings.Size = New System.Drawing.Size(322, 109)
        Me.gb_refdrawings.TabIndex = 8
        Me.gb_refdrawings.TabStop = False
        Me.gb_refdrawings.Text = "REFERENCED DRAWINGS = 0"
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.drwname})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.GridLines = True
        Me.ListView1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListView1.HideSelection = False
        Me.ListView1.LabelWrap = False
        Me.ListView1.Location = New System.Drawing.Point(3, 16)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowItemToolTips = True
        Me.ListView1.Size = New System.Drawing.Size(316, 90)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'drwname
        '
        Me.drwname.Text = "DRAWING NAME"
        Me.drwname.Width = 183
        '
        'PB
        '
        Me.PB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PB.Location = New System.Drawing.Point(3, 16)
        Me.PB.Maximum = 1000
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(296, 30)
        Me.PB.Step = 1
        Me.PB.TabIndex = 9
        '
        'gbbusy
        '
        Me.gbbusy.Controls.Add(Me.PB)
        Me.gbbusy.ForeColor = System.Drawing.Color.MidnightBlue
        Me.gbbusy.Location = New System.Drawing.Point(12, 28)
        Me.gbbusy.Name = "gbbusy"
        Me.gbbusy.Size = New System.Drawing.Size(302, 49)
        Me.gbbusy.TabIndex = 10
        Me.gbbusy.TabStop = False
        Me.gbbusy.Text = "NOT BUSY"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(641, 204)
        Me.Controls.Add(Me.gbbusy)
        Me.Controls.Add(Me.gb_refdrawings)
        Me.Controls.Add(Me.open)
        Me.Controls.Add(Me.lbref)
        Me.Controls.Add(Me.lb2)
        Me.Controls.Add(Me.Start)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "BRADALIN CAD DE 2D WHERE USED FOR "
        Me.TopMost = True
        Me.gb_refdrawings.ResumeLayout(False)
        Me.gbbusy.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Start As System.Windows.Forms.Button
    Friend WithEvents lb2 As System.Windows.Forms.Label
    Friend WithEvents lbref As System.Windows.Forms.Label
    Friend WithEvents open As System.Windows.Forms.Button
    Friend WithEvents gb_refdrawings As System.Windows.Forms.GroupBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents drwname As System.Windows.Forms.ColumnHeader
    Friend WithEvents PB As System.Windows.Forms.ProgressBar
    Friend WithEvents gbbusy As System.Windows.Forms.GroupBox

End Class
