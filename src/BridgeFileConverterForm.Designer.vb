<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BridgeFileConverterForm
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
        Me.btnMultiple = New System.Windows.Forms.Button()
        Me.btnSingle = New System.Windows.Forms.Button()
        Me.myFolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.myOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.myCheckedListbox = New System.Windows.Forms.CheckedListBox()
        Me.myProgressBar = New System.Windows.Forms.ProgressBar()
        Me.myGroupBoxFrom = New System.Windows.Forms.GroupBox()
        Me.optDuplimate = New System.Windows.Forms.RadioButton()
        Me.optVueGraph = New System.Windows.Forms.RadioButton()
        Me.optFinesse = New System.Windows.Forms.RadioButton()
        Me.optBaron = New System.Windows.Forms.RadioButton()
        Me.optPBN = New System.Windows.Forms.RadioButton()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.chkIncludeSubfolders = New System.Windows.Forms.CheckBox()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.myGroupBoxTo = New System.Windows.Forms.GroupBox()
        Me.chkDuplimate = New System.Windows.Forms.CheckBox()
        Me.chkVueGraph = New System.Windows.Forms.CheckBox()
        Me.chkFinesse = New System.Windows.Forms.CheckBox()
        Me.chkBaron = New System.Windows.Forms.CheckBox()
        Me.chkPBN = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.myGroupBoxFrom.SuspendLayout()
        Me.myGroupBoxTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnMultiple
        '
        Me.btnMultiple.Location = New System.Drawing.Point(18, 14)
        Me.btnMultiple.Name = "btnMultiple"
        Me.btnMultiple.Size = New System.Drawing.Size(576, 34)
        Me.btnMultiple.TabIndex = 0
        Me.btnMultiple.Text = "Select Root Folder for Original File Search"
        Me.btnMultiple.UseVisualStyleBackColor = True
        '
        'btnSingle
        '
        Me.btnSingle.Location = New System.Drawing.Point(616, 14)
        Me.btnSingle.Name = "btnSingle"
        Me.btnSingle.Size = New System.Drawing.Size(301, 34)
        Me.btnSingle.TabIndex = 1
        Me.btnSingle.Text = "Select Single File to Convert"
        Me.btnSingle.UseVisualStyleBackColor = True
        '
        'myCheckedListbox
        '
        Me.myCheckedListbox.FormattingEnabled = True
        Me.myCheckedListbox.Location = New System.Drawing.Point(18, 242)
        Me.myCheckedListbox.Name = "myCheckedListbox"
        Me.myCheckedListbox.Size = New System.Drawing.Size(903, 293)
        Me.myCheckedListbox.TabIndex = 2
        '
        'myProgressBar
        '
        Me.myProgressBar.Location = New System.Drawing.Point(14, 584)
        Me.myProgressBar.Name = "myProgressBar"
        Me.myProgressBar.Size = New System.Drawing.Size(907, 19)
        Me.myProgressBar.TabIndex = 3
        '
        'myGroupBoxFrom
        '
        Me.myGroupBoxFrom.Controls.Add(Me.optDuplimate)
        Me.myGroupBoxFrom.Controls.Add(Me.optVueGraph)
        Me.myGroupBoxFrom.Controls.Add(Me.optFinesse)
        Me.myGroupBoxFrom.Controls.Add(Me.optBaron)
        Me.myGroupBoxFrom.Controls.Add(Me.optPBN)
        Me.myGroupBoxFrom.Location = New System.Drawing.Point(18, 120)
        Me.myGroupBoxFrom.Name = "myGroupBoxFrom"
        Me.myGroupBoxFrom.Size = New System.Drawing.Size(728, 48)
        Me.myGroupBoxFrom.TabIndex = 4
        Me.myGroupBoxFrom.TabStop = False
        Me.myGroupBoxFrom.Text = "Select File Type To Be Converted From"
        '
        'optDuplimate
        '
        Me.optDuplimate.AutoSize = True
        Me.optDuplimate.Location = New System.Drawing.Point(536, 21)
        Me.optDuplimate.Name = "optDuplimate"
        Me.optDuplimate.Size = New System.Drawing.Size(167, 21)
        Me.optDuplimate.TabIndex = 4
        Me.optDuplimate.Text = "Jannersten Duplimate"
        Me.optDuplimate.UseVisualStyleBackColor = True
        '
        'optVueGraph
        '
        Me.optVueGraph.AutoSize = True
        Me.optVueGraph.Location = New System.Drawing.Point(436, 21)
        Me.optVueGraph.Name = "optVueGraph"
        Me.optVueGraph.Size = New System.Drawing.Size(94, 21)
        Me.optVueGraph.TabIndex = 3
        Me.optVueGraph.Text = "VueGraph"
        Me.optVueGraph.UseVisualStyleBackColor = True
        '
        'optFinesse
        '
        Me.optFinesse.AutoSize = True
        Me.optFinesse.Location = New System.Drawing.Point(314, 21)
        Me.optFinesse.Name = "optFinesse"
        Me.optFinesse.Size = New System.Drawing.Size(116, 21)
        Me.optFinesse.TabIndex = 2
        Me.optFinesse.Text = "Deep Finesse"
        Me.optFinesse.UseVisualStyleBackColor = True
        '
        'optBaron
        '
        Me.optBaron.AutoSize = True
        Me.optBaron.Location = New System.Drawing.Point(196, 21)
        Me.optBaron.Name = "optBaron"
        Me.optBaron.Size = New System.Drawing.Size(112, 21)
        Me.optBaron.TabIndex = 1
        Me.optBaron.Text = "Bridge Baron"
        Me.optBaron.UseVisualStyleBackColor = True
        '
        'optPBN
        '
        Me.optPBN.AutoSize = True
        Me.optPBN.Checked = True
        Me.optPBN.Location = New System.Drawing.Point(6, 21)
        Me.optPBN.Name = "optPBN"
        Me.optPBN.Size = New System.Drawing.Size(184, 21)
        Me.optPBN.TabIndex = 0
        Me.optPBN.TabStop = True
        Me.optPBN.Text = "Portable Bridge Notation"
        Me.optPBN.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(14, 541)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(580, 34)
        Me.btnStart.TabIndex = 5
        Me.btnStart.Text = "Start Conversion of Checked Files to Desired File Types"
        Me.btnStart.UseVisualStyleBackColor = True
        Me.btnStart.Visible = False
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(616, 541)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(305, 34)
        Me.btnStop.TabIndex = 6
        Me.btnStop.Text = "Emergency Stop of Conversion"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'chkIncludeSubfolders
        '
        Me.chkIncludeSubfolders.AutoSize = True
        Me.chkIncludeSubfolders.Checked = True
        Me.chkIncludeSubfolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncludeSubfolders.Location = New System.Drawing.Point(447, 64)
        Me.chkIncludeSubfolders.Name = "chkIncludeSubfolders"
        Me.chkIncludeSubfolders.Size = New System.Drawing.Size(18, 17)
        Me.chkIncludeSubfolders.TabIndex = 7
        Me.chkIncludeSubfolders.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(760, 152)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(18, 17)
        Me.chkAll.TabIndex = 8
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'myGroupBoxTo
        '
        Me.myGroupBoxTo.Controls.Add(Me.chkDuplimate)
        Me.myGroupBoxTo.Controls.Add(Me.chkVueGraph)
        Me.myGroupBoxTo.Controls.Add(Me.chkFinesse)
        Me.myGroupBoxTo.Controls.Add(Me.chkBaron)
        Me.myGroupBoxTo.Controls.Add(Me.chkPBN)
        Me.myGroupBoxTo.Location = New System.Drawing.Point(18, 174)
        Me.myGroupBoxTo.Name = "myGroupBoxTo"
        Me.myGroupBoxTo.Size = New System.Drawing.Size(728, 48)
        Me.myGroupBoxTo.TabIndex = 5
        Me.myGroupBoxTo.TabStop = False
        Me.myGroupBoxTo.Text = "Select File Type To Be Converted To"
        '
        'chkDuplimate
        '
        Me.chkDuplimate.AutoSize = True
        Me.chkDuplimate.Checked = True
        Me.chkDuplimate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDuplimate.Location = New System.Drawing.Point(536, 19)
        Me.chkDuplimate.Name = "chkDuplimate"
        Me.chkDuplimate.Size = New System.Drawing.Size(168, 21)
        Me.chkDuplimate.TabIndex = 18
        Me.chkDuplimate.Text = "Jannersten Duplimate"
        Me.chkDuplimate.UseVisualStyleBackColor = True
        '
        'chkVueGraph
        '
        Me.chkVueGraph.AutoSize = True
        Me.chkVueGraph.Checked = True
        Me.chkVueGraph.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVueGraph.Location = New System.Drawing.Point(436, 19)
        Me.chkVueGraph.Name = "chkVueGraph"
        Me.chkVueGraph.Size = New System.Drawing.Size(95, 21)
        Me.chkVueGraph.TabIndex = 17
        Me.chkVueGraph.Text = "VueGraph"
        Me.chkVueGraph.UseVisualStyleBackColor = True
        '
        'chkFinesse
        '
        Me.chkFinesse.AutoSize = True
        Me.chkFinesse.Checked = True
        Me.chkFinesse.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFinesse.Location = New System.Drawing.Point(314, 19)
        Me.chkFinesse.Name = "chkFinesse"
        Me.chkFinesse.Size = New System.Drawing.Size(117, 21)
        Me.chkFinesse.TabIndex = 16
        Me.chkFinesse.Text = "Deep Finesse"
        Me.chkFinesse.UseVisualStyleBackColor = True
        '
        'chkBaron
        '
        Me.chkBaron.AutoSize = True
        Me.chkBaron.Checked = True
        Me.chkBaron.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBaron.Location = New System.Drawing.Point(196, 19)
        Me.chkBaron.Name = "chkBaron"
        Me.chkBaron.Size = New System.Drawing.Size(113, 21)
        Me.chkBaron.TabIndex = 15
        Me.chkBaron.Text = "Bridge Baron"
        Me.chkBaron.UseVisualStyleBackColor = True
        '
        'chkPBN
        '
        Me.chkPBN.AutoSize = True
        Me.chkPBN.Location = New System.Drawing.Point(6, 19)
        Me.chkPBN.Name = "chkPBN"
        Me.chkPBN.Size = New System.Drawing.Size(185, 21)
        Me.chkPBN.TabIndex = 14
        Me.chkPBN.Text = "Portable Bridge Notation"
        Me.chkPBN.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(471, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 17)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Include subfolders"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(471, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "in file search"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(784, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Checkmark all files"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(784, 134)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 17)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "in the listbox. Only"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(784, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "checked files will be"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(372, 17)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Some folders are locked by Windows and cannot be read."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(784, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "converted to other"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 70)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(189, 17)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "This may crash the program."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(784, 185)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "file formats."
        '
        'BridgeFileConverterForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 614)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.myGroupBoxTo)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.chkIncludeSubfolders)
        Me.Controls.Add(Me.btnStop)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.myGroupBoxFrom)
        Me.Controls.Add(Me.myProgressBar)
        Me.Controls.Add(Me.myCheckedListbox)
        Me.Controls.Add(Me.btnSingle)
        Me.Controls.Add(Me.btnMultiple)
        Me.Name = "BridgeFileConverterForm"
        Me.Text = "FileConverter"
        Me.myGroupBoxFrom.ResumeLayout(False)
        Me.myGroupBoxFrom.PerformLayout()
        Me.myGroupBoxTo.ResumeLayout(False)
        Me.myGroupBoxTo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnMultiple As System.Windows.Forms.Button
    Friend WithEvents btnSingle As System.Windows.Forms.Button
    Friend WithEvents myFolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents myOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents myCheckedListbox As System.Windows.Forms.CheckedListBox
    Friend WithEvents myProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents myGroupBoxFrom As System.Windows.Forms.GroupBox
    Friend WithEvents optDuplimate As System.Windows.Forms.RadioButton
    Friend WithEvents optVueGraph As System.Windows.Forms.RadioButton
    Friend WithEvents optFinesse As System.Windows.Forms.RadioButton
    Friend WithEvents optBaron As System.Windows.Forms.RadioButton
    Friend WithEvents optPBN As System.Windows.Forms.RadioButton
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents chkIncludeSubfolders As System.Windows.Forms.CheckBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents myGroupBoxTo As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkDuplimate As System.Windows.Forms.CheckBox
    Friend WithEvents chkVueGraph As System.Windows.Forms.CheckBox
    Friend WithEvents chkFinesse As System.Windows.Forms.CheckBox
    Friend WithEvents chkBaron As System.Windows.Forms.CheckBox
    Friend WithEvents chkPBN As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label

End Class
