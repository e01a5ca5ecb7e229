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
        Me.btn_open = New System.Windows.Forms.Button()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Chck_FullOnly = New System.Windows.Forms.CheckBox()
        Me.chck_perc = New System.Windows.Forms.CheckBox()
        Me.chck_aspect = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lbl_unit3 = New System.Windows.Forms.Label()
        Me.lbl_unit4 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_twidth = New System.Windows.Forms.TextBox()
        Me.txt_theight = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_unit2 = New System.Windows.Forms.Label()
        Me.lbl_unit1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_fwidth = New System.Windows.Forms.TextBox()
        Me.txt_fheight = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btn_set = New System.Windows.Forms.Button()
        Me.lv_open = New System.Windows.Forms.ListView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'btn_open
        '
        Me.btn_open.Location = New System.Drawing.Point(417, 138)
        Me.btn_open.Name = "btn_open"
        Me.btn_open.Size = New System.Drawing.Size(75, 34)
        Me.btn_open.TabIndex = 1
        Me.btn_open.Text = "Otevřít soubory"
        Me.btn_open.UseVisualStyleBackColor = True
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(417, 185)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(75, 34)
        Me.btn_save.TabIndex = 8
        Me.btn_save.Text = "Uložit soubory"
        Me.btn_save.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Chck_FullOnly)
        Me.GroupBox1.Controls.Add(Me.chck_perc)
        Me.GroupBox1.Controls.Add(Me.chck_aspect)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.btn_save)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 194)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 225)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Konverze"
        '
        'Chck_FullOnly
        '
        Me.Chck_FullOnly.AutoSize = True
        Me.Chck_FullOnly.Location = New System.Drawing.Point(6, 204)
        Me.Chck_FullOnly.Name = "Chck_FullOnly"
        Me.Chck_FullOnly.Size = New System.Drawing.Size(124, 17)
        Me.Chck_FullOnly.TabIndex = 9
        Me.Chck_FullOnly.Text = "Nevytvářet miniaturu"
        Me.Chck_FullOnly.UseVisualStyleBackColor = True
        '
        'chck_perc
        '
        Me.chck_perc.AutoSize = True
        Me.chck_perc.Location = New System.Drawing.Point(6, 181)
        Me.chck_perc.Name = "chck_perc"
        Me.chck_perc.Size = New System.Drawing.Size(173, 17)
        Me.chck_perc.TabIndex = 7
        Me.chck_perc.Text = "Použít procenta namísto pixelů"
        Me.chck_perc.UseVisualStyleBackColor = True
        '
        'chck_aspect
        '
        Me.chck_aspect.AutoSize = True
        Me.chck_aspect.Location = New System.Drawing.Point(6, 158)
        Me.chck_aspect.Name = "chck_aspect"
        Me.chck_aspect.Size = New System.Drawing.Size(288, 17)
        Me.chck_aspect.TabIndex = 6
        Me.chck_aspect.Text = "Automaticky zachovat poměr stran originálního souboru"
        Me.chck_aspect.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbl_unit3)
        Me.GroupBox3.Controls.Add(Me.lbl_unit4)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txt_twidth)
        Me.GroupBox3.Controls.Add(Me.txt_theight)
        Me.GroupBox3.Location = New System.Drawing.Point(264, 28)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(228, 124)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rozlišení miniatury"
        '
        'lbl_unit3
        '
        Me.lbl_unit3.AutoSize = True
        Me.lbl_unit3.Location = New System.Drawing.Point(120, 46)
        Me.lbl_unit3.Name = "lbl_unit3"
        Me.lbl_unit3.Size = New System.Drawing.Size(39, 13)
        Me.lbl_unit3.TabIndex = 8
        Me.lbl_unit3.Text = "Label7"
        '
        'lbl_unit4
        '
        Me.lbl_unit4.AutoSize = True
        Me.lbl_unit4.Location = New System.Drawing.Point(120, 91)
        Me.lbl_unit4.Name = "lbl_unit4"
        Me.lbl_unit4.Size = New System.Drawing.Size(39, 13)
        Me.lbl_unit4.TabIndex = 9
        Me.lbl_unit4.Text = "Label8"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "výška"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "šířka"
        '
        'txt_twidth
        '
        Me.txt_twidth.Location = New System.Drawing.Point(6, 43)
        Me.txt_twidth.MaxLength = 5
        Me.txt_twidth.Name = "txt_twidth"
        Me.txt_twidth.Size = New System.Drawing.Size(108, 20)
        Me.txt_twidth.TabIndex = 4
        '
        'txt_theight
        '
        Me.txt_theight.Location = New System.Drawing.Point(6, 88)
        Me.txt_theight.MaxLength = 5
        Me.txt_theight.Name = "txt_theight"
        Me.txt_theight.Size = New System.Drawing.Size(108, 20)
        Me.txt_theight.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbl_unit2)
        Me.GroupBox2.Controls.Add(Me.lbl_unit1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txt_fwidth)
        Me.GroupBox2.Controls.Add(Me.txt_fheight)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 28)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(237, 124)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rozlišení obrázku"
        '
        'lbl_unit2
        '
        Me.lbl_unit2.AutoSize = True
        Me.lbl_unit2.Location = New System.Drawing.Point(120, 92)
        Me.lbl_unit2.Name = "lbl_unit2"
        Me.lbl_unit2.Size = New System.Drawing.Size(39, 13)
        Me.lbl_unit2.TabIndex = 7
        Me.lbl_unit2.Text = "Label6"
        '
        'lbl_unit1
        '
        Me.lbl_unit1.AutoSize = True
        Me.lbl_unit1.Location = New System.Drawing.Point(120, 46)
        Me.lbl_unit1.Name = "lbl_unit1"
        Me.lbl_unit1.Size = New System.Drawing.Size(39, 13)
        Me.lbl_unit1.TabIndex = 6
        Me.lbl_unit1.Text = "Label5"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "výška"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "šířka"
        '
        'txt_fwidth
        '
        Me.txt_fwidth.Location = New System.Drawing.Point(6, 43)
        Me.txt_fwidth.MaxLength = 5
        Me.txt_fwidth.Name = "txt_fwidth"
        Me.txt_fwidth.Size = New System.Drawing.Size(108, 20)
        Me.txt_fwidth.TabIndex = 2
        '
        'txt_fheight
        '
        Me.txt_fheight.Location = New System.Drawing.Point(6, 89)
        Me.txt_fheight.MaxLength = 5
        Me.txt_fheight.Name = "txt_fheight"
        Me.txt_fheight.Size = New System.Drawing.Size(108, 20)
        Me.txt_fheight.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btn_set)
        Me.GroupBox4.Controls.Add(Me.lv_open)
        Me.GroupBox4.Controls.Add(Me.btn_open)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 9)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(498, 179)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Zdrojové soubory"
        '
        'btn_set
        '
        Me.btn_set.Location = New System.Drawing.Point(417, 19)
        Me.btn_set.Name = "btn_set"
        Me.btn_set.Size = New System.Drawing.Size(75, 23)
        Me.btn_set.TabIndex = 9
        Me.btn_set.Text = "Nastavení"
        Me.btn_set.UseVisualStyleBackColor = True
        '
        'lv_open
        '
        Me.lv_open.Location = New System.Drawing.Point(6, 19)
        Me.lv_open.Name = "lv_open"
        Me.lv_open.Size = New System.Drawing.Size(405, 153)
        Me.lv_open.TabIndex = 0
        Me.lv_open.UseCompatibleStateImageBehavior = False
        Me.lv_open.View = System.Windows.Forms.View.List
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(417, 178)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Save File"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(424, 422)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(86, 13)
        Me.LinkLabel1.TabIndex = 8
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.imagetools.example"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(522, 443)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "img2web"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_open As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_twidth As System.Windows.Forms.TextBox
    Friend WithEvents txt_theight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_fwidth As System.Windows.Forms.TextBox
    Friend WithEvents txt_fheight As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lv_open As System.Windows.Forms.ListView
    Friend WithEvents chck_aspect As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents btn_set As System.Windows.Forms.Button
    Friend WithEvents chck_perc As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_unit3 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit4 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit2 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit1 As System.Windows.Forms.Label
    Friend WithEvents Chck_FullOnly As System.Windows.Forms.CheckBox

End Class
