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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cmdBrowse = New System.Windows.Forms.Button()
        Me.cmdScan = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFilename = New System.Windows.Forms.TextBox()
        Me.lstfilterout = New System.Windows.Forms.ListBox()
        Me.lstkeep = New System.Windows.Forms.ListBox()
        Me.lstignore = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdAddToFilter = New System.Windows.Forms.Button()
        Me.cmdRemoveFromIgnore = New System.Windows.Forms.Button()
        Me.cmdAddToIgnore = New System.Windows.Forms.Button()
        Me.cmdRemoveFromFilter = New System.Windows.Forms.Button()
        Me.cmdAddFilter = New System.Windows.Forms.Button()
        Me.cmdProcess = New System.Windows.Forms.Button()
        Me.lstGameList = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblGameCount = New System.Windows.Forms.Label()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstOverrides = New System.Windows.Forms.ListBox()
        Me.cmdRemoveFromOverrides = New System.Windows.Forms.Button()
        Me.cmdAddToOverides = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(476, 20)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(75, 23)
        Me.cmdBrowse.TabIndex = 0
        Me.cmdBrowse.Text = "Browse"
        Me.cmdBrowse.UseVisualStyleBackColor = True
        '
        'cmdScan
        '
        Me.cmdScan.Enabled = False
        Me.cmdScan.Location = New System.Drawing.Point(584, 22)
        Me.cmdScan.Name = "cmdScan"
        Me.cmdScan.Size = New System.Drawing.Size(75, 23)
        Me.cmdScan.TabIndex = 1
        Me.cmdScan.Text = "Scan Dat File"
        Me.cmdScan.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Dat File"
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(75, 22)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.ReadOnly = True
        Me.txtFilename.Size = New System.Drawing.Size(395, 20)
        Me.txtFilename.TabIndex = 3
        '
        'lstfilterout
        '
        Me.lstfilterout.FormattingEnabled = True
        Me.lstfilterout.Location = New System.Drawing.Point(60, 86)
        Me.lstfilterout.Name = "lstfilterout"
        Me.lstfilterout.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstfilterout.Size = New System.Drawing.Size(152, 95)
        Me.lstfilterout.TabIndex = 4
        '
        'lstkeep
        '
        Me.lstkeep.FormattingEnabled = True
        Me.lstkeep.Location = New System.Drawing.Point(297, 86)
        Me.lstkeep.Name = "lstkeep"
        Me.lstkeep.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstkeep.Size = New System.Drawing.Size(149, 212)
        Me.lstkeep.TabIndex = 5
        '
        'lstignore
        '
        Me.lstignore.FormattingEnabled = True
        Me.lstignore.Location = New System.Drawing.Point(530, 86)
        Me.lstignore.Name = "lstignore"
        Me.lstignore.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstignore.Size = New System.Drawing.Size(162, 212)
        Me.lstignore.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(60, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Filter Out Games Containing:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(294, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Fields Found in Dat"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(527, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(194, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Always Ignore Processing These Fields:"
        '
        'cmdAddToFilter
        '
        Me.cmdAddToFilter.Location = New System.Drawing.Point(241, 101)
        Me.cmdAddToFilter.Name = "cmdAddToFilter"
        Me.cmdAddToFilter.Size = New System.Drawing.Size(47, 23)
        Me.cmdAddToFilter.TabIndex = 10
        Me.cmdAddToFilter.Text = "<-"
        Me.cmdAddToFilter.UseVisualStyleBackColor = True
        '
        'cmdRemoveFromIgnore
        '
        Me.cmdRemoveFromIgnore.Location = New System.Drawing.Point(461, 130)
        Me.cmdRemoveFromIgnore.Name = "cmdRemoveFromIgnore"
        Me.cmdRemoveFromIgnore.Size = New System.Drawing.Size(47, 23)
        Me.cmdRemoveFromIgnore.TabIndex = 11
        Me.cmdRemoveFromIgnore.Text = "<-"
        Me.cmdRemoveFromIgnore.UseVisualStyleBackColor = True
        '
        'cmdAddToIgnore
        '
        Me.cmdAddToIgnore.Location = New System.Drawing.Point(461, 159)
        Me.cmdAddToIgnore.Name = "cmdAddToIgnore"
        Me.cmdAddToIgnore.Size = New System.Drawing.Size(47, 23)
        Me.cmdAddToIgnore.TabIndex = 12
        Me.cmdAddToIgnore.Text = "->"
        Me.cmdAddToIgnore.UseVisualStyleBackColor = True
        '
        'cmdRemoveFromFilter
        '
        Me.cmdRemoveFromFilter.Location = New System.Drawing.Point(241, 130)
        Me.cmdRemoveFromFilter.Name = "cmdRemoveFromFilter"
        Me.cmdRemoveFromFilter.Size = New System.Drawing.Size(47, 23)
        Me.cmdRemoveFromFilter.TabIndex = 13
        Me.cmdRemoveFromFilter.Text = "->"
        Me.cmdRemoveFromFilter.UseVisualStyleBackColor = True
        '
        'cmdAddFilter
        '
        Me.cmdAddFilter.Location = New System.Drawing.Point(12, 101)
        Me.cmdAddFilter.Name = "cmdAddFilter"
        Me.cmdAddFilter.Size = New System.Drawing.Size(41, 70)
        Me.cmdAddFilter.TabIndex = 14
        Me.cmdAddFilter.Text = "Add Misc Filter"
        Me.cmdAddFilter.UseVisualStyleBackColor = True
        '
        'cmdProcess
        '
        Me.cmdProcess.Location = New System.Drawing.Point(740, 274)
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(110, 23)
        Me.cmdProcess.TabIndex = 15
        Me.cmdProcess.Text = "Process Changes"
        Me.cmdProcess.UseVisualStyleBackColor = True
        '
        'lstGameList
        '
        Me.lstGameList.FormattingEnabled = True
        Me.lstGameList.Location = New System.Drawing.Point(25, 319)
        Me.lstGameList.Name = "lstGameList"
        Me.lstGameList.Size = New System.Drawing.Size(667, 121)
        Me.lstGameList.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(25, 300)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Games in File"
        '
        'lblGameCount
        '
        Me.lblGameCount.AutoSize = True
        Me.lblGameCount.Location = New System.Drawing.Point(102, 299)
        Me.lblGameCount.Name = "lblGameCount"
        Me.lblGameCount.Size = New System.Drawing.Size(19, 13)
        Me.lblGameCount.TabIndex = 18
        Me.lblGameCount.Text = "<>"
        '
        'cmdPreview
        '
        Me.cmdPreview.Location = New System.Drawing.Point(740, 234)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.Size = New System.Drawing.Size(110, 23)
        Me.cmdPreview.TabIndex = 20
        Me.cmdPreview.Text = "Preview Changes"
        Me.cmdPreview.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(60, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Unless Game Name Contains:"
        '
        'lstOverrides
        '
        Me.lstOverrides.FormattingEnabled = True
        Me.lstOverrides.Location = New System.Drawing.Point(60, 202)
        Me.lstOverrides.Name = "lstOverrides"
        Me.lstOverrides.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstOverrides.Size = New System.Drawing.Size(152, 95)
        Me.lstOverrides.TabIndex = 21
        '
        'cmdRemoveFromOverrides
        '
        Me.cmdRemoveFromOverrides.Location = New System.Drawing.Point(241, 250)
        Me.cmdRemoveFromOverrides.Name = "cmdRemoveFromOverrides"
        Me.cmdRemoveFromOverrides.Size = New System.Drawing.Size(47, 23)
        Me.cmdRemoveFromOverrides.TabIndex = 24
        Me.cmdRemoveFromOverrides.Text = "->"
        Me.cmdRemoveFromOverrides.UseVisualStyleBackColor = True
        '
        'cmdAddToOverides
        '
        Me.cmdAddToOverides.Location = New System.Drawing.Point(241, 221)
        Me.cmdAddToOverides.Name = "cmdAddToOverides"
        Me.cmdAddToOverides.Size = New System.Drawing.Size(47, 23)
        Me.cmdAddToOverides.TabIndex = 23
        Me.cmdAddToOverides.Text = "<-"
        Me.cmdAddToOverides.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 418)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(901, 22)
        Me.StatusStrip1.TabIndex = 25
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(26, 17)
        Me.ToolStripStatusLabel1.Text = "Idle"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(901, 440)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmdRemoveFromOverrides)
        Me.Controls.Add(Me.cmdAddToOverides)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lstOverrides)
        Me.Controls.Add(Me.cmdPreview)
        Me.Controls.Add(Me.lblGameCount)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lstGameList)
        Me.Controls.Add(Me.cmdProcess)
        Me.Controls.Add(Me.cmdAddFilter)
        Me.Controls.Add(Me.cmdRemoveFromFilter)
        Me.Controls.Add(Me.cmdAddToIgnore)
        Me.Controls.Add(Me.cmdRemoveFromIgnore)
        Me.Controls.Add(Me.cmdAddToFilter)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstignore)
        Me.Controls.Add(Me.lstkeep)
        Me.Controls.Add(Me.lstfilterout)
        Me.Controls.Add(Me.txtFilename)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdScan)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Dat Filter"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdBrowse As Button
    Friend WithEvents cmdScan As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents Label1 As Label
    Friend WithEvents txtFilename As TextBox
    Friend WithEvents lstfilterout As ListBox
    Friend WithEvents lstkeep As ListBox
    Friend WithEvents lstignore As ListBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cmdAddToFilter As Button
    Friend WithEvents cmdRemoveFromIgnore As Button
    Friend WithEvents cmdAddToIgnore As Button
    Friend WithEvents cmdRemoveFromFilter As Button
    Friend WithEvents cmdAddFilter As Button
    Friend WithEvents cmdProcess As Button
    Friend WithEvents lstGameList As ListBox
    Friend WithEvents Label5 As Label
    Friend WithEvents lblGameCount As Label
    Friend WithEvents cmdPreview As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents lstOverrides As ListBox
    Friend WithEvents cmdRemoveFromOverrides As Button
    Friend WithEvents cmdAddToOverides As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
End Class
