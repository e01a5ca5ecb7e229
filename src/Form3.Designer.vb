<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.progress_fin = New System.Windows.Forms.ProgressBar()
        Me.lbl_progress = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'progress_fin
        '
        Me.progress_fin.Location = New System.Drawing.Point(36, 50)
        Me.progress_fin.Name = "progress_fin"
        Me.progress_fin.Size = New System.Drawing.Size(250, 23)
        Me.progress_fin.TabIndex = 0
        '
        'lbl_progress
        '
        Me.lbl_progress.Location = New System.Drawing.Point(36, 27)
        Me.lbl_progress.Name = "lbl_progress"
        Me.lbl_progress.Size = New System.Drawing.Size(250, 20)
        Me.lbl_progress.TabIndex = 1
        Me.lbl_progress.Text = "Label1"
        Me.lbl_progress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_close
        '
        Me.btn_close.Location = New System.Drawing.Point(109, 104)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(98, 30)
        Me.btn_close.TabIndex = 2
        Me.btn_close.Text = "Zavřít"
        Me.btn_close.UseVisualStyleBackColor = True
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 146)
        Me.Controls.Add(Me.btn_close)
        Me.Controls.Add(Me.lbl_progress)
        Me.Controls.Add(Me.progress_fin)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informace o průběhu"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents progress_fin As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_progress As System.Windows.Forms.Label
    Friend WithEvents btn_close As System.Windows.Forms.Button
End Class
