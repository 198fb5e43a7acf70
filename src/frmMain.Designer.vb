<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.cmdBB = New System.Windows.Forms.Button()
        Me.timPro = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblST = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblOv = New System.Windows.Forms.Label()
        Me.lblLv = New System.Windows.Forms.Label()
        Me.chHosts = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Web = New System.Windows.Forms.WebBrowser()
        Me.cmdReport = New System.Windows.Forms.Button()
        Me.cmdBlockThis = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSite = New System.Windows.Forms.TextBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.lnkMe = New System.Windows.Forms.LinkLabel()
        Me.lblLogo = New System.Windows.Forms.Label()
        Me.cmdAbout = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdBB
        '
        Me.cmdBB.Location = New System.Drawing.Point(192, 61)
        Me.cmdBB.Name = "cmdBB"
        Me.cmdBB.Size = New System.Drawing.Size(83, 26)
        Me.cmdBB.TabIndex = 0
        Me.cmdBB.Text = "Block Bad"
        Me.cmdBB.UseVisualStyleBackColor = True
        '
        'timPro
        '
        Me.timPro.Interval = 10
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblST)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 51)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(310, 224)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Blocking Options"
        '
        'lblST
        '
        Me.lblST.AutoSize = True
        Me.lblST.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST.Location = New System.Drawing.Point(14, 204)
        Me.lblST.Name = "lblST"
        Me.lblST.Size = New System.Drawing.Size(52, 13)
        Me.lblST.TabIndex = 5
        Me.lblST.Text = "Ready..."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblOv)
        Me.GroupBox3.Controls.Add(Me.lblLv)
        Me.GroupBox3.Controls.Add(Me.chHosts)
        Me.GroupBox3.Controls.Add(Me.cmdBB)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(289, 93)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hosts File Options"
        '
        'lblOv
        '
        Me.lblOv.AutoSize = True
        Me.lblOv.Location = New System.Drawing.Point(10, 68)
        Me.lblOv.Name = "lblOv"
        Me.lblOv.Size = New System.Drawing.Size(134, 13)
        Me.lblOv.TabIndex = 3
        Me.lblOv.Text = "Online Hosts File Version : "
        '
        'lblLv
        '
        Me.lblLv.AutoSize = True
        Me.lblLv.Location = New System.Drawing.Point(10, 45)
        Me.lblLv.Name = "lblLv"
        Me.lblLv.Size = New System.Drawing.Size(128, 13)
        Me.lblLv.TabIndex = 2
        Me.lblLv.Text = "Local Hosts File Version : "
        '
        'chHosts
        '
        Me.chHosts.AutoSize = True
        Me.chHosts.Checked = True
        Me.chHosts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chHosts.Enabled = False
        Me.chHosts.Location = New System.Drawing.Point(6, 19)
        Me.chHosts.Name = "chHosts"
        Me.chHosts.Size = New System.Drawing.Size(176, 17)
        Me.chHosts.TabIndex = 1
        Me.chHosts.Text = "Block Using Block Bad Hosts File"
        Me.chHosts.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Web)
        Me.GroupBox2.Controls.Add(Me.cmdReport)
        Me.GroupBox2.Controls.Add(Me.cmdBlockThis)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtSite)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 121)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(289, 80)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Custom Blocking"
        '
        'Web
        '
        Me.Web.Location = New System.Drawing.Point(128, 0)
        Me.Web.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web.Name = "Web"
        Me.Web.Size = New System.Drawing.Size(147, 20)
        Me.Web.TabIndex = 7
        Me.Web.Visible = False
        '
        'cmdReport
        '
        Me.cmdReport.Location = New System.Drawing.Point(112, 48)
        Me.cmdReport.Name = "cmdReport"
        Me.cmdReport.Size = New System.Drawing.Size(163, 26)
        Me.cmdReport.TabIndex = 8
        Me.cmdReport.Text = "Report Us About This Bad Site"
        Me.cmdReport.UseVisualStyleBackColor = True
        '
        'cmdBlockThis
        '
        Me.cmdBlockThis.Location = New System.Drawing.Point(17, 48)
        Me.cmdBlockThis.Name = "cmdBlockThis"
        Me.cmdBlockThis.Size = New System.Drawing.Size(85, 26)
        Me.cmdBlockThis.TabIndex = 7
        Me.cmdBlockThis.Text = "Block This Site"
        Me.cmdBlockThis.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Site Name :"
        '
        'txtSite
        '
        Me.txtSite.Location = New System.Drawing.Point(76, 22)
        Me.txtSite.Name = "txtSite"
        Me.txtSite.Size = New System.Drawing.Size(199, 20)
        Me.txtSite.TabIndex = 5
        Me.txtSite.Text = "WwW.BadSiteName.Com"
        '
        'BackgroundWorker1
        '
        '
        'BackgroundWorker2
        '
        '
        'lnkMe
        '
        Me.lnkMe.AutoSize = True
        Me.lnkMe.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkMe.Location = New System.Drawing.Point(122, 288)
        Me.lnkMe.Name = "lnkMe"
        Me.lnkMe.Size = New System.Drawing.Size(83, 13)
        Me.lnkMe.TabIndex = 4
        Me.lnkMe.TabStop = True
        Me.lnkMe.Text = "© WelteNix 2011"
        '
        'lblLogo
        '
        Me.lblLogo.AutoSize = True
        Me.lblLogo.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLogo.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblLogo.Location = New System.Drawing.Point(74, 9)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(175, 39)
        Me.lblLogo.TabIndex = 5
        Me.lblLogo.Text = "Block Bad"
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(242, 281)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(80, 27)
        Me.cmdAbout.TabIndex = 6
        Me.cmdAbout.Text = "About"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(239, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "v1 FREE"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 313)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdAbout)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.lnkMe)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Block Bad v1 FREE"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdBB As System.Windows.Forms.Button
    Friend WithEvents timPro As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblST As System.Windows.Forms.Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOv As System.Windows.Forms.Label
    Friend WithEvents lblLv As System.Windows.Forms.Label
    Friend WithEvents chHosts As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdReport As System.Windows.Forms.Button
    Friend WithEvents cmdBlockThis As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSite As System.Windows.Forms.TextBox
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Web As System.Windows.Forms.WebBrowser
    Friend WithEvents lnkMe As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLogo As System.Windows.Forms.Label
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
