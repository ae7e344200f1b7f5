Partial Class frmAnalyze
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents livSummary As System.Windows.Forms.ListView
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents livPic As System.Windows.Forms.ListView
    Friend WithEvents lblApp As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAnalyze As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents ILAnalyze As System.Windows.Forms.ImageList
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAnalyze))
        Me.ILAnalyze = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRemove = New System.Windows.Forms.Button
        Me.livSummary = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.StatusBar1 = New System.Windows.Forms.StatusBar
        Me.btnAnalyze = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.livPic = New System.Windows.Forms.ListView
        Me.lblApp = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOpen = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ILAnalyze
        '
        Me.ILAnalyze.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILAnalyze.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILAnalyze.ImageStream = CType(resources.GetObject("ILAnalyze.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILAnalyze.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemove.Location = New System.Drawing.Point(426, 368)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(86, 23)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Remove"
        '
        'livSummary
        '
        Me.livSummary.CheckBoxes = True
        Me.livSummary.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader2})
        Me.livSummary.FullRowSelect = True
        Me.livSummary.HideSelection = False
        Me.livSummary.Location = New System.Drawing.Point(12, 94)
        Me.livSummary.MultiSelect = False
        Me.livSummary.Name = "livSummary"
        Me.livSummary.Size = New System.Drawing.Size(684, 266)
        Me.livSummary.SmallImageList = Me.ILAnalyze
        Me.livSummary.TabIndex = 3
        Me.livSummary.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Item Name"
        Me.ColumnHeader1.Width = 450
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Search Item"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Explanation"
        Me.ColumnHeader2.Width = 90
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 400)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(708, 22)
        Me.StatusBar1.TabIndex = 17
        '
        'btnAnalyze
        '
        Me.btnAnalyze.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAnalyze.Location = New System.Drawing.Point(334, 368)
        Me.btnAnalyze.Name = "btnAnalyze"
        Me.btnAnalyze.Size = New System.Drawing.Size(86, 23)
        Me.btnAnalyze.TabIndex = 18
        Me.btnAnalyze.Text = "Analyze"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.livPic)
        Me.GroupBox1.Controls.Add(Me.lblApp)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(10, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(212, 80)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        '
        'livPic
        '
        Me.livPic.BackColor = System.Drawing.SystemColors.Control
        Me.livPic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.livPic.Location = New System.Drawing.Point(92, 12)
        Me.livPic.MultiSelect = False
        Me.livPic.Name = "livPic"
        Me.livPic.Scrollable = False
        Me.livPic.Size = New System.Drawing.Size(34, 34)
        Me.livPic.TabIndex = 22
        Me.livPic.TabStop = False
        Me.livPic.View = System.Windows.Forms.View.SmallIcon
        '
        'lblApp
        '
        Me.lblApp.Location = New System.Drawing.Point(4, 56)
        Me.lblApp.Name = "lblApp"
        Me.lblApp.Size = New System.Drawing.Size(200, 16)
        Me.lblApp.TabIndex = 21
        Me.lblApp.Text = "Label1"
        Me.lblApp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(610, 368)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 23)
        Me.btnClose.TabIndex = 23
        Me.btnClose.Text = "Close"
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label1.Location = New System.Drawing.Point(236, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(444, 60)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Some applications may not be uninstalled properly and some files and registry ent" & _
        "ries still left on your system. This forms will help you remove these files and " & _
        "registry keys. Note: files will be removed to Recycle Bin for restoring, Registr" & _
        "y info can be restored by backing up Registry."
        '
        'btnOpen
        '
        Me.btnOpen.Enabled = False
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpen.Location = New System.Drawing.Point(518, 368)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(86, 23)
        Me.btnOpen.TabIndex = 25
        Me.btnOpen.Text = "Open"
        '
        'frmAnalyze
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(708, 422)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAnalyze)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.livSummary)
        Me.Controls.Add(Me.btnRemove)
        Me.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAnalyze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Analyze the correlative info of programs"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
