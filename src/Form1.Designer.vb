Partial Public Class Form1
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblHome As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLines As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblFilename As System.Windows.Forms.Label
    Friend WithEvents btnInFile As System.Windows.Forms.Button
    Friend WithEvents radAppend As System.Windows.Forms.RadioButton
    Friend WithEvents radClear As System.Windows.Forms.RadioButton
    Friend WithEvents lblProcessed As System.Windows.Forms.Label
    Friend WithEvents btnOutFile As System.Windows.Forms.Button
    Friend WithEvents lstInFiles As System.Windows.Forms.ListBox
    Friend WithEvents txtOutFile As System.Windows.Forms.TextBox
    Friend WithEvents btnProcess As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnInFile = New System.Windows.Forms.Button()
        Me.radAppend = New System.Windows.Forms.RadioButton()
        Me.radClear = New System.Windows.Forms.RadioButton()
        Me.lstInFiles = New System.Windows.Forms.ListBox()
        Me.btnOutFile = New System.Windows.Forms.Button()
        Me.txtOutFile = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.btnProcess = New System.Windows.Forms.Button()
        Me.lblProcessed = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblFilename = New System.Windows.Forms.Label()
        Me.lblLines = New System.Windows.Forms.Label()
        Me.lblHome = New System.Windows.Forms.LinkLabel()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Text files (*.txt)|*.txt"
        Me.OpenFileDialog1.Multiselect = True
        '
        'btnInFile
        '
        Me.btnInFile.Location = New System.Drawing.Point(32, 16)
        Me.btnInFile.Name = "btnInFile"
        Me.btnInFile.Size = New System.Drawing.Size(144, 24)
        Me.btnInFile.TabIndex = 1
        Me.btnInFile.Text = "Import From..."
        '
        'radAppend
        '
        Me.radAppend.Location = New System.Drawing.Point(312, 16)
        Me.radAppend.Name = "radAppend"
        Me.radAppend.TabIndex = 3
        Me.radAppend.Text = "Append to list"
        '
        'radClear
        '
        Me.radClear.Checked = True
        Me.radClear.Location = New System.Drawing.Point(200, 16)
        Me.radClear.Name = "radClear"
        Me.radClear.TabIndex = 4
        Me.radClear.TabStop = True
        Me.radClear.Text = "Clear list"
        '
        'lstInFiles
        '
        Me.lstInFiles.ItemHeight = 16
        Me.lstInFiles.Location = New System.Drawing.Point(32, 56)
        Me.lstInFiles.Name = "lstInFiles"
        Me.lstInFiles.Size = New System.Drawing.Size(512, 52)
        Me.lstInFiles.TabIndex = 5
        '
        'btnOutFile
        '
        Me.btnOutFile.Location = New System.Drawing.Point(32, 128)
        Me.btnOutFile.Name = "btnOutFile"
        Me.btnOutFile.Size = New System.Drawing.Size(144, 24)
        Me.btnOutFile.TabIndex = 6
        Me.btnOutFile.Text = "Create JS File"
        '
        'txtOutFile
        '
        Me.txtOutFile.Location = New System.Drawing.Point(32, 168)
        Me.txtOutFile.Name = "txtOutFile"
        Me.txtOutFile.Size = New System.Drawing.Size(512, 22)
        Me.txtOutFile.TabIndex = 7
        Me.txtOutFile.Text = ""
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "js"
        Me.SaveFileDialog1.Filter = "JS files (*.js)|*.js"
        '
        'btnProcess
        '
        Me.btnProcess.Location = New System.Drawing.Point(32, 208)
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.Size = New System.Drawing.Size(144, 24)
        Me.btnProcess.TabIndex = 8
        Me.btnProcess.Text = "Start Process"
        '
        'lblProcessed
        '
        Me.lblProcessed.Location = New System.Drawing.Point(32, 248)
        Me.lblProcessed.Name = "lblProcessed"
        Me.lblProcessed.Size = New System.Drawing.Size(512, 32)
        Me.lblProcessed.TabIndex = 9
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(24, 352)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(520, 32)
        Me.ProgressBar1.TabIndex = 10
        '
        'lblFilename
        '
        Me.lblFilename.Location = New System.Drawing.Point(32, 280)
        Me.lblFilename.Name = "lblFilename"
        Me.lblFilename.Size = New System.Drawing.Size(512, 32)
        Me.lblFilename.TabIndex = 11
        '
        'lblLines
        '
        Me.lblLines.Location = New System.Drawing.Point(32, 312)
        Me.lblLines.Name = "lblLines"
        Me.lblLines.Size = New System.Drawing.Size(512, 32)
        Me.lblLines.TabIndex = 12
        '
        'lblHome
        '
        Me.lblHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHome.Location = New System.Drawing.Point(0, 496)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(576, 24)
        Me.lblHome.TabIndex = 16
        Me.lblHome.TabStop = True
        Me.lblHome.Text = "http://homepage.example"
        '
        'lblCopyright
        '
        Me.lblCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.Location = New System.Drawing.Point(0, 472)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(576, 16)
        Me.lblCopyright.TabIndex = 15
        Me.lblCopyright.Text = "This program by Jane Doe, December 2004"
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 408)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(576, 24)
        Me.lblTitle.TabIndex = 14
        Me.lblTitle.Text = "BIPTA v1 - Jane Doe's Import Poetry to Array"
        '
        'lblAbout
        '
        Me.lblAbout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbout.Location = New System.Drawing.Point(0, 432)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(576, 40)
        Me.lblAbout.TabIndex = 13
        Me.lblAbout.Text = "This application takes input from one or more files and places them into a JavaSc" & _
        "ript array that can be used to generate a radomly chosen poem in an HTML page."
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(576, 525)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblHome, Me.lblCopyright, Me.lblTitle, Me.lblAbout, Me.lblLines, Me.lblFilename, Me.ProgressBar1, Me.lblProcessed, Me.btnProcess, Me.txtOutFile, Me.btnOutFile, Me.lstInFiles, Me.radClear, Me.radAppend, Me.btnInFile})
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "Bipta"
        Me.ResumeLayout(False)

    End Sub

End Class
