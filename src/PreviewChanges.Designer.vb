<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PreviewChanges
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PreviewChanges))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstSource = New System.Windows.Forms.ListBox()
        Me.lstFiltered = New System.Windows.Forms.ListBox()
        Me.lstRemaining = New System.Windows.Forms.ListBox()
        Me.lblsourcecount = New System.Windows.Forms.Label()
        Me.lblfilteredcount = New System.Windows.Forms.Label()
        Me.lblRemainingCount = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(686, 286)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "In Source File"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(267, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Filtered Out"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(522, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Remaining"
        '
        'lstSource
        '
        Me.lstSource.FormattingEnabled = True
        Me.lstSource.Location = New System.Drawing.Point(12, 35)
        Me.lstSource.Name = "lstSource"
        Me.lstSource.Size = New System.Drawing.Size(236, 238)
        Me.lstSource.TabIndex = 4
        '
        'lstFiltered
        '
        Me.lstFiltered.FormattingEnabled = True
        Me.lstFiltered.Location = New System.Drawing.Point(270, 35)
        Me.lstFiltered.Name = "lstFiltered"
        Me.lstFiltered.Size = New System.Drawing.Size(236, 238)
        Me.lstFiltered.TabIndex = 5
        '
        'lstRemaining
        '
        Me.lstRemaining.FormattingEnabled = True
        Me.lstRemaining.Location = New System.Drawing.Point(525, 35)
        Me.lstRemaining.Name = "lstRemaining"
        Me.lstRemaining.Size = New System.Drawing.Size(236, 238)
        Me.lstRemaining.TabIndex = 6
        '
        'lblsourcecount
        '
        Me.lblsourcecount.AutoSize = True
        Me.lblsourcecount.Location = New System.Drawing.Point(13, 280)
        Me.lblsourcecount.Name = "lblsourcecount"
        Me.lblsourcecount.Size = New System.Drawing.Size(76, 13)
        Me.lblsourcecount.TabIndex = 7
        Me.lblsourcecount.Text = "lblsourcecount"
        '
        'lblfilteredcount
        '
        Me.lblfilteredcount.AutoSize = True
        Me.lblfilteredcount.Location = New System.Drawing.Point(270, 280)
        Me.lblfilteredcount.Name = "lblfilteredcount"
        Me.lblfilteredcount.Size = New System.Drawing.Size(75, 13)
        Me.lblfilteredcount.TabIndex = 8
        Me.lblfilteredcount.Text = "lblfilteredcount"
        '
        'lblRemainingCount
        '
        Me.lblRemainingCount.AutoSize = True
        Me.lblRemainingCount.Location = New System.Drawing.Point(522, 280)
        Me.lblRemainingCount.Name = "lblRemainingCount"
        Me.lblRemainingCount.Size = New System.Drawing.Size(89, 13)
        Me.lblRemainingCount.TabIndex = 9
        Me.lblRemainingCount.Text = "lblremainingcount"
        '
        'PreviewChanges
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 321)
        Me.Controls.Add(Me.lblRemainingCount)
        Me.Controls.Add(Me.lblfilteredcount)
        Me.Controls.Add(Me.lblsourcecount)
        Me.Controls.Add(Me.lstRemaining)
        Me.Controls.Add(Me.lstFiltered)
        Me.Controls.Add(Me.lstSource)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PreviewChanges"
        Me.Text = "PreviewChanges"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lstSource As ListBox
    Friend WithEvents lstFiltered As ListBox
    Friend WithEvents lstRemaining As ListBox
    Friend WithEvents lblsourcecount As Label
    Friend WithEvents lblfilteredcount As Label
    Friend WithEvents lblRemainingCount As Label
End Class
