<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class options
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(options))
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.CrystalClearButton5 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton1 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton4 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton3 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton8 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton2 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton6 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.CrystalClearButton7 = New OVERTEXT_2022_RELIFT_VB.CrystalClearButton()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Black", 20.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(243, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(340, 37)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Edit OverText settings..."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DescriptionLabel)
        Me.GroupBox2.Location = New System.Drawing.Point(246, 235)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(336, 82)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Feature description"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionLabel.Location = New System.Drawing.Point(6, 17)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(209, 15)
        Me.DescriptionLabel.TabIndex = 0
        Me.DescriptionLabel.Text = "Hover a feature to view its description."
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(246, 57)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(348, 172)
        Me.TabControl1.TabIndex = 13
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CrystalClearButton5)
        Me.TabPage1.Controls.Add(Me.CrystalClearButton1)
        Me.TabPage1.Controls.Add(Me.CrystalClearButton4)
        Me.TabPage1.Controls.Add(Me.CrystalClearButton3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(340, 146)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CrystalClearButton7)
        Me.TabPage2.Controls.Add(Me.CrystalClearButton6)
        Me.TabPage2.Controls.Add(Me.CrystalClearButton2)
        Me.TabPage2.Controls.Add(Me.CrystalClearButton8)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(340, 146)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Updates & Application"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(246, 341)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(211, 39)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Use the tabs to navigate in the options." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The options in r" & _
    "ed needs OverText to " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " be ran as Administrator."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(247, 323)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "How to use?"
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(222, 397)
        Me.Panel1.TabIndex = 16
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.LinkLabel5)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.LinkLabel1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(197, 83)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options and Customize"
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel5.Location = New System.Drawing.Point(7, 41)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(153, 13)
        Me.LinkLabel5.TabIndex = 6
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Why is there no cancel button?"
        Me.LinkLabel5.VisitedLinkColor = System.Drawing.Color.Olive
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Save your changes"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Segoe UI Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(7, 62)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(83, 13)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Save and close"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Save changes and close the Options window.")
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.DarkGreen
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.LinkLabel2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.LinkLabel3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 155)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(197, 83)
        Me.GroupBox3.TabIndex = 18
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Check for updates"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel2.Location = New System.Drawing.Point(7, 41)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(144, 13)
        Me.LinkLabel2.TabIndex = 6
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "What is CopperCart Update?"
        Me.LinkLabel2.VisitedLinkColor = System.Drawing.Color.Olive
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 20)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Update your application"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel3.Location = New System.Drawing.Point(7, 62)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(105, 13)
        Me.LinkLabel3.TabIndex = 0
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Check for updates"
        Me.ToolTip1.SetToolTip(Me.LinkLabel3, "Check for the latest updates available for OverSuite.")
        Me.LinkLabel3.VisitedLinkColor = System.Drawing.Color.DarkGreen
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.LinkLabel4)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.LinkLabel6)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 301)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(197, 83)
        Me.GroupBox4.TabIndex = 19
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "OverSuite Online"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel4.Location = New System.Drawing.Point(7, 41)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(130, 13)
        Me.LinkLabel4.TabIndex = 6
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "What is OverSuite Online?"
        Me.LinkLabel4.VisitedLinkColor = System.Drawing.Color.Olive
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(157, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Get Help and Support"
        '
        'LinkLabel6
        '
        Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.White
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.Font = New System.Drawing.Font("Segoe UI Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel6.Location = New System.Drawing.Point(7, 62)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(129, 13)
        Me.LinkLabel6.TabIndex = 0
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Go to OverSuite Online"
        Me.ToolTip1.SetToolTip(Me.LinkLabel6, "Get Help and Support for IxviNia OverSuite.")
        Me.LinkLabel6.VisitedLinkColor = System.Drawing.Color.DarkGreen
        '
        'CrystalClearButton5
        '
        Me.CrystalClearButton5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton5.Customization = "5ubm/9LS0v/m5ub/qqqq/wAA////////"
        Me.CrystalClearButton5.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton5.Image = Nothing
        Me.CrystalClearButton5.Location = New System.Drawing.Point(3, 110)
        Me.CrystalClearButton5.Name = "CrystalClearButton5"
        Me.CrystalClearButton5.NoRounding = False
        Me.CrystalClearButton5.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton5.TabIndex = 12
        Me.CrystalClearButton5.Text = "Create file association with OverText"
        Me.CrystalClearButton5.Transparent = False
        '
        'CrystalClearButton1
        '
        Me.CrystalClearButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton1.Customization = "5ubm/9LS0v/m5ub/qqqq/wAAAP//////"
        Me.CrystalClearButton1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton1.Image = Nothing
        Me.CrystalClearButton1.Location = New System.Drawing.Point(3, 3)
        Me.CrystalClearButton1.Name = "CrystalClearButton1"
        Me.CrystalClearButton1.NoRounding = False
        Me.CrystalClearButton1.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton1.TabIndex = 6
        Me.CrystalClearButton1.Text = "Change editor background color"
        Me.CrystalClearButton1.Transparent = False
        '
        'CrystalClearButton4
        '
        Me.CrystalClearButton4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton4.Customization = "5ubm/9LS0v/m5ub/qqqq/wAAAP//////"
        Me.CrystalClearButton4.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton4.Image = Nothing
        Me.CrystalClearButton4.Location = New System.Drawing.Point(3, 39)
        Me.CrystalClearButton4.Name = "CrystalClearButton4"
        Me.CrystalClearButton4.NoRounding = False
        Me.CrystalClearButton4.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton4.TabIndex = 11
        Me.CrystalClearButton4.Text = "Go to the Add-Ins Center online"
        Me.CrystalClearButton4.Transparent = False
        '
        'CrystalClearButton3
        '
        Me.CrystalClearButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton3.Customization = "5ubm/9LS0v/m5ub/qqqq/wAA////////"
        Me.CrystalClearButton3.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton3.Image = Nothing
        Me.CrystalClearButton3.Location = New System.Drawing.Point(3, 75)
        Me.CrystalClearButton3.Name = "CrystalClearButton3"
        Me.CrystalClearButton3.NoRounding = False
        Me.CrystalClearButton3.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton3.TabIndex = 8
        Me.CrystalClearButton3.Text = "Launch OverText when Windows starts"
        Me.CrystalClearButton3.Transparent = False
        '
        'CrystalClearButton8
        '
        Me.CrystalClearButton8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton8.Customization = "5ubm/9LS0v/m5ub/qqqq/wAAAP//////"
        Me.CrystalClearButton8.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton8.Image = Nothing
        Me.CrystalClearButton8.Location = New System.Drawing.Point(3, 3)
        Me.CrystalClearButton8.Name = "CrystalClearButton8"
        Me.CrystalClearButton8.NoRounding = False
        Me.CrystalClearButton8.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton8.TabIndex = 13
        Me.CrystalClearButton8.Text = "Download and Install the CopperCart Update software"
        Me.CrystalClearButton8.Transparent = False
        '
        'CrystalClearButton2
        '
        Me.CrystalClearButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton2.Customization = "5ubm/9LS0v/m5ub/qqqq/wAAAP//////"
        Me.CrystalClearButton2.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton2.Image = Nothing
        Me.CrystalClearButton2.Location = New System.Drawing.Point(3, 39)
        Me.CrystalClearButton2.Name = "CrystalClearButton2"
        Me.CrystalClearButton2.NoRounding = False
        Me.CrystalClearButton2.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton2.TabIndex = 14
        Me.CrystalClearButton2.Text = "View IxviNia OverText Build number"
        Me.CrystalClearButton2.Transparent = False
        '
        'CrystalClearButton6
        '
        Me.CrystalClearButton6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton6.Customization = "5ubm/9LS0v/m5ub/qqqq/wAAAP//////"
        Me.CrystalClearButton6.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton6.Image = Nothing
        Me.CrystalClearButton6.Location = New System.Drawing.Point(3, 75)
        Me.CrystalClearButton6.Name = "CrystalClearButton6"
        Me.CrystalClearButton6.NoRounding = False
        Me.CrystalClearButton6.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton6.TabIndex = 15
        Me.CrystalClearButton6.Text = "IxviNia OverText Installation Path"
        Me.CrystalClearButton6.Transparent = False
        '
        'CrystalClearButton7
        '
        Me.CrystalClearButton7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CrystalClearButton7.Customization = "5ubm/9LS0v/m5ub/qqqq/wAAAP//////"
        Me.CrystalClearButton7.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.CrystalClearButton7.Image = Nothing
        Me.CrystalClearButton7.Location = New System.Drawing.Point(3, 110)
        Me.CrystalClearButton7.Name = "CrystalClearButton7"
        Me.CrystalClearButton7.NoRounding = False
        Me.CrystalClearButton7.Size = New System.Drawing.Size(334, 30)
        Me.CrystalClearButton7.TabIndex = 16
        Me.CrystalClearButton7.Text = "Open IxviNia OverText Installation Folder"
        Me.CrystalClearButton7.Transparent = False
        '
        'options
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(606, 395)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label3)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "options"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personalize OverText"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents CrystalClearButton1 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents FontDialog2 As System.Windows.Forms.FontDialog
    Friend WithEvents CrystalClearButton3 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents CrystalClearButton4 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CrystalClearButton5 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents CrystalClearButton8 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents CrystalClearButton6 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents CrystalClearButton2 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
    Friend WithEvents CrystalClearButton7 As OVERTEXT_2022_RELIFT_VB.CrystalClearButton
End Class
