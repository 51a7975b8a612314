<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdd))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.imageMusic = New System.Windows.Forms.PictureBox
        Me.cmdImageBrowse = New System.Windows.Forms.Button
        Me.txtImage = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdMusicBrowse = New System.Windows.Forms.Button
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtAuthor = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdLyrisBrowse = New System.Windows.Forms.Button
        Me.txtLyrisFile = New System.Windows.Forms.TextBox
        Me.radioSelect = New System.Windows.Forms.RadioButton
        Me.radioWrite = New System.Windows.Forms.RadioButton
        Me.txtText = New INSIAP.Software.Controls.TextBoxX.TextBoxX
        Me.cmdExit = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.imageMusic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.imageMusic)
        Me.GroupBox1.Controls.Add(Me.cmdImageBrowse)
        Me.GroupBox1.Controls.Add(Me.txtImage)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmdMusicBrowse)
        Me.GroupBox1.Controls.Add(Me.txtPath)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtAuthor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtTitle)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 230)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Step 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Image preview:"
        '
        'imageMusic
        '
        Me.imageMusic.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imageMusic.BackColor = System.Drawing.Color.White
        Me.imageMusic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.imageMusic.Location = New System.Drawing.Point(145, 123)
        Me.imageMusic.Name = "imageMusic"
        Me.imageMusic.Size = New System.Drawing.Size(99, 99)
        Me.imageMusic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imageMusic.TabIndex = 9
        Me.imageMusic.TabStop = False
        '
        'cmdImageBrowse
        '
        Me.cmdImageBrowse.Location = New System.Drawing.Point(214, 94)
        Me.cmdImageBrowse.Name = "cmdImageBrowse"
        Me.cmdImageBrowse.Size = New System.Drawing.Size(30, 23)
        Me.cmdImageBrowse.TabIndex = 7
        Me.cmdImageBrowse.Text = "..."
        Me.cmdImageBrowse.UseVisualStyleBackColor = True
        '
        'txtImage
        '
        Me.txtImage.Location = New System.Drawing.Point(74, 96)
        Me.txtImage.Name = "txtImage"
        Me.txtImage.Size = New System.Drawing.Size(134, 20)
        Me.txtImage.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Image path:"
        '
        'cmdMusicBrowse
        '
        Me.cmdMusicBrowse.Location = New System.Drawing.Point(214, 68)
        Me.cmdMusicBrowse.Name = "cmdMusicBrowse"
        Me.cmdMusicBrowse.Size = New System.Drawing.Size(30, 23)
        Me.cmdMusicBrowse.TabIndex = 4
        Me.cmdMusicBrowse.Text = "..."
        Me.cmdMusicBrowse.UseVisualStyleBackColor = True
        '
        'txtPath
        '
        Me.txtPath.Location = New System.Drawing.Point(74, 70)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(134, 20)
        Me.txtPath.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Music path:"
        '
        'txtAuthor
        '
        Me.txtAuthor.Location = New System.Drawing.Point(74, 44)
        Me.txtAuthor.Name = "txtAuthor"
        Me.txtAuthor.Size = New System.Drawing.Size(170, 20)
        Me.txtAuthor.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Author:"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(74, 18)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(170, 20)
        Me.txtTitle.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Title:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdLyrisBrowse)
        Me.GroupBox2.Controls.Add(Me.txtLyrisFile)
        Me.GroupBox2.Controls.Add(Me.radioSelect)
        Me.GroupBox2.Controls.Add(Me.radioWrite)
        Me.GroupBox2.Controls.Add(Me.txtText)
        Me.GroupBox2.Location = New System.Drawing.Point(268, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(250, 230)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Step 2"
        '
        'cmdLyrisBrowse
        '
        Me.cmdLyrisBrowse.Enabled = False
        Me.cmdLyrisBrowse.Location = New System.Drawing.Point(214, 199)
        Me.cmdLyrisBrowse.Name = "cmdLyrisBrowse"
        Me.cmdLyrisBrowse.Size = New System.Drawing.Size(30, 23)
        Me.cmdLyrisBrowse.TabIndex = 2
        Me.cmdLyrisBrowse.Text = "..."
        Me.cmdLyrisBrowse.UseVisualStyleBackColor = True
        '
        'txtLyrisFile
        '
        Me.txtLyrisFile.Enabled = False
        Me.txtLyrisFile.Location = New System.Drawing.Point(6, 202)
        Me.txtLyrisFile.Name = "txtLyrisFile"
        Me.txtLyrisFile.Size = New System.Drawing.Size(202, 20)
        Me.txtLyrisFile.TabIndex = 3
        '
        'radioSelect
        '
        Me.radioSelect.AutoSize = True
        Me.radioSelect.Location = New System.Drawing.Point(6, 179)
        Me.radioSelect.Name = "radioSelect"
        Me.radioSelect.Size = New System.Drawing.Size(91, 17)
        Me.radioSelect.TabIndex = 2
        Me.radioSelect.Text = "Select lyris file"
        Me.radioSelect.UseVisualStyleBackColor = True
        '
        'radioWrite
        '
        Me.radioWrite.AutoSize = True
        Me.radioWrite.Checked = True
        Me.radioWrite.Location = New System.Drawing.Point(6, 19)
        Me.radioWrite.Name = "radioWrite"
        Me.radioWrite.Size = New System.Drawing.Size(89, 17)
        Me.radioWrite.TabIndex = 1
        Me.radioWrite.TabStop = True
        Me.radioWrite.Text = "Write content"
        Me.radioWrite.UseVisualStyleBackColor = True
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(6, 42)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtText.Size = New System.Drawing.Size(238, 131)
        Me.txtText.TabIndex = 0
        '
        'cmdExit
        '
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(437, 263)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdAdd)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 248)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 44)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Step 3"
        '
        'cmdAdd
        '
        Me.cmdAdd.Location = New System.Drawing.Point(84, 15)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(75, 23)
        Me.cmdAdd.TabIndex = 5
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.UseVisualStyleBackColor = True
        '
        'frmAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 303)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Item to List"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.imageMusic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtText As INSIAP.Software.Controls.TextBoxX.TextBoxX
    Friend WithEvents cmdLyrisBrowse As System.Windows.Forms.Button
    Friend WithEvents radioSelect As System.Windows.Forms.RadioButton
    Friend WithEvents radioWrite As System.Windows.Forms.RadioButton
    Friend WithEvents txtLyrisFile As System.Windows.Forms.TextBox
    Friend WithEvents txtAuthor As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdMusicBrowse As System.Windows.Forms.Button
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdImageBrowse As System.Windows.Forms.Button
    Friend WithEvents txtImage As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents imageMusic As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
End Class
