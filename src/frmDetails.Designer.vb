Option Strict Off
Option Explicit On

Partial Class frmDetails
    
    Inherits System.Windows.Forms.Form

		'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(Disposing)
        End Sub
		
        Friend WithEvents btnClose As System.Windows.Forms.Button
        Friend WithEvents livPic As System.Windows.Forms.ListView
        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Friend WithEvents llUpdate As System.Windows.Forms.LinkLabel
        Friend WithEvents llAbout As System.Windows.Forms.LinkLabel
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
        Friend WithEvents cboPrograms As System.Windows.Forms.ComboBox
        Friend WithEvents llHelp As System.Windows.Forms.LinkLabel
        Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
        Friend WithEvents livInfo As System.Windows.Forms.ListView
        Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
        'Required by the Windows Form Designer
		Private components As System.ComponentModel.IContainer
		
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.  Do not modify it
		'using the code editor.
		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
            Me.btnClose = New System.Windows.Forms.Button
            Me.GroupBox1 = New System.Windows.Forms.GroupBox
            Me.cboPrograms = New System.Windows.Forms.ComboBox
            Me.livPic = New System.Windows.Forms.ListView
            Me.livInfo = New System.Windows.Forms.ListView
            Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
            Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
            Me.GroupBox2 = New System.Windows.Forms.GroupBox
            Me.Label1 = New System.Windows.Forms.Label
            Me.llHelp = New System.Windows.Forms.LinkLabel
            Me.llAbout = New System.Windows.Forms.LinkLabel
            Me.Label2 = New System.Windows.Forms.Label
            Me.llUpdate = New System.Windows.Forms.LinkLabel
            Me.Label3 = New System.Windows.Forms.Label
            Me.GroupBox1.SuspendLayout()
            Me.SuspendLayout()
            '
            'btnClose
            '
            Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
            Me.btnClose.Location = New System.Drawing.Point(276, 334)
            Me.btnClose.Name = "btnClose"
            Me.btnClose.TabIndex = 1
            Me.btnClose.Text = "Close"
            '
            'GroupBox1
            '
            Me.GroupBox1.Controls.Add(Me.cboPrograms)
            Me.GroupBox1.Controls.Add(Me.livPic)
            Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
            Me.GroupBox1.Location = New System.Drawing.Point(7, 10)
            Me.GroupBox1.Name = "GroupBox1"
            Me.GroupBox1.Size = New System.Drawing.Size(350, 60)
            Me.GroupBox1.TabIndex = 2
            Me.GroupBox1.TabStop = False
            Me.GroupBox1.Text = "Select Program"
            '
            'cboPrograms
            '
            Me.cboPrograms.Location = New System.Drawing.Point(76, 26)
            Me.cboPrograms.Name = "cboPrograms"
            Me.cboPrograms.Size = New System.Drawing.Size(248, 20)
            Me.cboPrograms.TabIndex = 1
            Me.cboPrograms.Text = "ComboBox1"
            '
            'livPic
            '
            Me.livPic.BackColor = System.Drawing.SystemColors.Control
            Me.livPic.BorderStyle = System.Windows.Forms.BorderStyle.None
            Me.livPic.Location = New System.Drawing.Point(32, 20)
            Me.livPic.MultiSelect = False
            Me.livPic.Name = "livPic"
            Me.livPic.Scrollable = False
            Me.livPic.Size = New System.Drawing.Size(34, 34)
            Me.livPic.TabIndex = 3
            Me.livPic.TabStop = False
            Me.livPic.View = System.Windows.Forms.View.SmallIcon
            '
            'livInfo
            '
            Me.livInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
            Me.livInfo.Location = New System.Drawing.Point(8, 161)
            Me.livInfo.Name = "livInfo"
            Me.livInfo.Size = New System.Drawing.Size(348, 146)
            Me.livInfo.TabIndex = 3
            Me.livInfo.View = System.Windows.Forms.View.Details
            '
            'ColumnHeader1
            '
            Me.ColumnHeader1.Text = "Item Name"
            Me.ColumnHeader1.Width = 100
            '
            'ColumnHeader2
            '
            Me.ColumnHeader2.Text = "Info"
            Me.ColumnHeader2.Width = 200
            '
            'GroupBox2
            '
            Me.GroupBox2.Location = New System.Drawing.Point(15, 314)
            Me.GroupBox2.Name = "GroupBox2"
            Me.GroupBox2.Size = New System.Drawing.Size(334, 8)
            Me.GroupBox2.TabIndex = 4
            Me.GroupBox2.TabStop = False
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(12, 85)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(73, 17)
            Me.Label1.TabIndex = 5
            Me.Label1.Text = "Help Info: "
            '
            'llHelp
            '
            Me.llHelp.Location = New System.Drawing.Point(88, 85)
            Me.llHelp.Name = "llHelp"
            Me.llHelp.Size = New System.Drawing.Size(264, 14)
            Me.llHelp.TabIndex = 6
            Me.llHelp.TabStop = True
            Me.llHelp.Text = "LinkLabel1"
            '
            'llAbout
            '
            Me.llAbout.Location = New System.Drawing.Point(88, 108)
            Me.llAbout.Name = "llAbout"
            Me.llAbout.Size = New System.Drawing.Size(264, 14)
            Me.llAbout.TabIndex = 8
            Me.llAbout.TabStop = True
            Me.llAbout.Text = "LinkLabel2"
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Location = New System.Drawing.Point(12, 108)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(79, 17)
            Me.Label2.TabIndex = 7
            Me.Label2.Text = "About Info: "
            '
            'llUpdate
            '
            Me.llUpdate.Location = New System.Drawing.Point(88, 133)
            Me.llUpdate.Name = "llUpdate"
            Me.llUpdate.Size = New System.Drawing.Size(264, 14)
            Me.llUpdate.TabIndex = 10
            Me.llUpdate.TabStop = True
            Me.llUpdate.Text = "LinkLabel3"
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(12, 133)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(85, 17)
            Me.Label3.TabIndex = 9
            Me.Label3.Text = "Update Info: "
            '
            'frmDetails
            '
            Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
            Me.ClientSize = New System.Drawing.Size(366, 364)
            Me.Controls.Add(Me.llUpdate)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.llAbout)
            Me.Controls.Add(Me.llHelp)
            Me.Controls.Add(Me.GroupBox2)
            Me.Controls.Add(Me.livInfo)
            Me.Controls.Add(Me.GroupBox1)
            Me.Controls.Add(Me.btnClose)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.Name = "frmDetails"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Program Details"
            Me.GroupBox1.ResumeLayout(False)
            Me.ResumeLayout(False)

        End Sub

End Class
