<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblTechHelp As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAbout))
        Me.lblTechMailTo = New System.Windows.Forms.LinkLabel()
        Me.lblTechHelp = New System.Windows.Forms.Label()
        Me.lblIntro = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblLinkToForum = New System.Windows.Forms.LinkLabel()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblNotice = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTechMailTo
        '
        Me.lblTechMailTo.Location = New System.Drawing.Point(152, 200)
        Me.lblTechMailTo.Name = "lblTechMailTo"
        Me.lblTechMailTo.Size = New System.Drawing.Size(152, 16)
        Me.lblTechMailTo.TabIndex = 1
        Me.lblTechMailTo.TabStop = True
        Me.lblTechMailTo.Text = "TechHelp-ELVELIA@Caltania.example"
        '
        'lblTechHelp
        '
        Me.lblTechHelp.Location = New System.Drawing.Point(24, 152)
        Me.lblTechHelp.Name = "lblTechHelp"
        Me.lblTechHelp.Size = New System.Drawing.Size(272, 40)
        Me.lblTechHelp.TabIndex = 2
        Me.lblTechHelp.Text = "For technical help or to report problems, please send an email to the address bel" & _
            "ow. We will endevour to answer queries promptly."
        '
        'lblIntro
        '
        Me.lblIntro.Location = New System.Drawing.Point(24, 80)
        Me.lblIntro.Name = "lblIntro"
        Me.lblIntro.Size = New System.Drawing.Size(280, 56)
        Me.lblIntro.TabIndex = 3
        Me.lblIntro.Text = "The Credit Card Checker is a small program to help you predict and manage your cr" & _
            "edit card payments. The program is Freeware, and should not be distributed for p" & _
            "ayment by any source."
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(184, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Copyright (c) 2007 Caltania Limited"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(592, 72)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(272, 40)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Visit our forum for the lastest updates, news, information, and bug tracking."
        '
        'lblLinkToForum
        '
        Me.lblLinkToForum.Location = New System.Drawing.Point(152, 272)
        Me.lblLinkToForum.Name = "lblLinkToForum"
        Me.lblLinkToForum.Size = New System.Drawing.Size(152, 16)
        Me.lblLinkToForum.TabIndex = 6
        Me.lblLinkToForum.TabStop = True
        Me.lblLinkToForum.Text = "http:\\www.caltania.example\forum"
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(501, 320)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Moccasin
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.lblNotice)
        Me.Panel1.Location = New System.Drawing.Point(312, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(264, 224)
        Me.Panel1.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(224, 80)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "The easiest way to check for correctness  is to compare an earlier credit card st" & _
            "atement ""minimum payment due"" with what we calculate it to be. If it is within a " & _
            "few decimal places, then  we are heading in the right direction."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 80)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Our calculations are based on well founded APR formulae, but due to variations in" & _
            " the method the various financial institutions use to calculate payment details, " & _
            "we can only provide what we believe to be the payment and interest costs."
        '
        'lblNotice
        '
        Me.lblNotice.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotice.Location = New System.Drawing.Point(80, 8)
        Me.lblNotice.Name = "lblNotice"
        Me.lblNotice.TabIndex = 0
        Me.lblNotice.Text = "Please Note"
        Me.lblNotice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmAbout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(586, 352)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblLinkToForum)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblIntro)
        Me.Controls.Add(Me.lblTechHelp)
        Me.Controls.Add(Me.lblTechMailTo)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIntro As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblNotice As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTechMailTo As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLinkToForum As System.Windows.Forms.LinkLabel

End Class
