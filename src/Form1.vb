''' <summary>
''' Resizes a batch of selected JPEG images into a full-size copy and, optionally, a thumbnail,
''' saving both as JPEG in a chosen folder. Opening fills the shared filenames, path and count
''' fields and lists each file's resolution and size. Saving checks those fields, asks for a target
''' folder, writes the current dimensions to settings, then calls save_full and save_thumb for each
''' file while updating the progress form. The two save routines read each source from path and size
''' it as a percentage of the original, by width with proportional height, or by width and height
''' from settings. The check-box handlers switch the text boxes between these modes and refill them
''' from settings, and the load handler restores the last mode.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Full paths from the last confirmed open dialog; stays Nothing until the first successful
    ''' open, which is what btn_save_Click tests.
    ''' </summary>
    Public filenames() As String
    ''' <summary>
    ''' Folder of the first selected file; the save routines rejoin every bare file name with it,
    ''' since one open dialog selects from one folder.
    ''' </summary>
    Public path As String
    Public savepath As String
    ''' <summary>
    ''' File count, used as the progress bar maximum and in the progress text.
    ''' </summary>
    Public ImagesToConversion As Integer

    'vyber a načtení originálu
    Private Sub btn_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_open.Click
        Dim dlg As New OpenFileDialog
        dlg.Title = "Vyberte fotku"
        dlg.Filter = "image file(*.jpg)|*.jpg"
        dlg.Multiselect = True
        Dim dlg_result As DialogResult = dlg.ShowDialog()
        ' On cancel the previous selection and list are kept unchanged.
        If dlg_result = System.Windows.Forms.DialogResult.OK Then
            filenames = dlg.FileNames
            Me.lv_open.Items.Clear()
            path = System.IO.Path.GetDirectoryName(filenames(0))
        Else
            Exit Sub
        End If

        ImagesToConversion = filenames.Count()

        ' The selection is never empty here, so index 0 used just above always exists.
        For i = LBound(filenames) To UBound(filenames)
            Dim info As New System.IO.FileInfo(filenames(i))
            Dim size As Long = info.Length
            ' The image is opened only to read its dimensions and is disposed at once, because
            ' Image.FromFile keeps the file locked until disposal.
            Dim img As System.Drawing.Image = System.Drawing.Image.FromFile(filenames(i))
            ' Integer division gives whole kilobytes, e.g. 1536000 bytes shows as 1500 Kb.
            Me.lv_open.Items.Add(System.IO.Path.GetFileName(filenames(i)) & "  rozlišení: " & img.Width & " x " & img.Height & "  velikost: " & size \ 1024 & " Kb")
            img.Dispose()
        Next
    End Sub

    Private Sub btn_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_save.Click

        'pokud není vybrán žádný soubor, nepokračujeme
        If filenames Is Nothing Then
            MessageBox.Show("Nebyli vybrány žádné soubory.", "Informace", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'vyberu cestu pro uložení fotek
        Dim dlg As New FolderBrowserDialog
        dlg.RootFolder = Environment.SpecialFolder.MyComputer
        'nastavím aktuální cestu
        dlg.SelectedPath = path
        dlg.Description = "Vyberte cestu pro uložení souborů"
        If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            savepath = dlg.SelectedPath
        Else
            Exit Sub
        End If

        'pokud je stejná cesta jako je cesta originálu, otázka na přepsání
        If path = savepath Then
            If MessageBox.Show("Přejete si přepsat originální soubory?", "Pozor!", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        'uložím nastavení
        If chck_perc.Checked = True Then
            SetSettings("fhperc", Me.txt_fheight.Text)
            SetSettings("fwperc", Me.txt_fwidth.Text)
            SetSettings("thperc", Me.txt_theight.Text)
            SetSettings("twperc", Me.txt_twidth.Text)
            SetSettings("aspect", chck_aspect.Checked)
            SetSettings("percent", chck_perc.Checked)
            SetSettings("thumb", Chck_FullOnly.Checked)
            SaveSettings()
        ElseIf chck_aspect.Checked = True Then
            SetSettings("fwidth", Me.txt_fwidth.Text)
            SetSettings("twidth", Me.txt_twidth.Text)
            SetSettings("aspect", chck_aspect.Checked)
            SetSettings("percent", chck_perc.Checked)
            SetSettings("thumb", Chck_FullOnly.Checked)
            SaveSettings()
        Else
            SetSettings("fheight", Me.txt_fheight.Text)
            SetSettings("fwidth", Me.txt_fwidth.Text)
            SetSettings("theight", Me.txt_theight.Text)
            SetSettings("twidth", Me.txt_twidth.Text)
            SetSettings("aspect", chck_aspect.Checked)
            SetSettings("percent", chck_perc.Checked)
            SetSettings("thumb", Chck_FullOnly.Checked)
            SaveSettings()
        End If

        Dim i As Integer

        'vypíšu text do progressu
        Form3.lbl_progress.Text = "Konvertuji " & i & " z " & ImagesToConversion & " souborů."

        For j = LBound(filenames) To UBound(filenames)
            'zobrazím progress
            Form3.Show()
            Form3.progress_fin.Minimum = 0
            Form3.progress_fin.Maximum = ImagesToConversion
            'KONVERZE
            save_full(System.IO.Path.GetFileName(filenames(j)), savepath)
            'pokud je taženo thumb, vynechám tvorbu miniatury
            If Chck_FullOnly.Checked = False Then
                save_thumb(System.IO.Path.GetFileName(filenames(j)), savepath)
            End If
            'konec KONVERZE
            i = j + 1
            Form3.progress_fin.Value = i
            Form3.lbl_progress.Text = "Zpracováno " & i & " z " & ImagesToConversion & " souborů."
            ' The loop runs on the UI thread without yielding, so an explicit Refresh is what
            ' repaints the progress form between files.
            Form3.Refresh()
        Next
        Form3.btn_close.Visible = True
        ' Only the list is cleared; filenames stays set, so a second save repeats the same files.
        Me.lv_open.Items.Clear()
    End Sub

    Private Sub save_full(ByVal filename As String, ByVal savepath As String)

        'načtu zdrojový obrázek
        Dim bmp As New Bitmap(System.IO.Path.Combine(path, filename))
        Dim objGraphics As Graphics
        ' In pixel mode the width comes from the setting just written by btn_save_Click.
        Dim imgwidth As Integer = GetSettings("fwidth")
        Dim imgheight As Integer
        Dim height As Integer

        'pokud je tažen check perc, změním nastavení šířky a výšky
        If Me.chck_perc.Checked = True Then
            ' Percent mode scales each side independently from the text boxes, e.g. a 4000 x 3000
            ' source at 50 and 25 gives 2000 x 750.
            imgwidth = bmp.Width * (CInt(Me.txt_fwidth.Text) / 100)
            imgheight = bmp.Height * (CInt(Me.txt_fheight.Text) / 100)
        Else
            If chck_aspect.Checked = True Then
                ' Keeps the source proportions with floating division: 4000 x 3000 at width 800
                ' gives a ratio of 5 and a height of 600.
                height = bmp.Height / (bmp.Width / imgwidth)
            Else
                height = GetSettings("fheight")
            End If
            If imgheight > imgwidth Then
                imgwidth = height
                imgheight = imgwidth
            Else
                'nechám
                imgheight = height
            End If
        End If

        'Velikost nového obrázku
        Dim newWidth As Integer = imgwidth
        Dim newHeight As Integer = imgheight

        Dim objBitmap As New Bitmap(newWidth, newHeight)
        objGraphics = Graphics.FromImage(objBitmap)
        ' The whole source rectangle is stretched into the target with bicubic filtering, so
        ' unequal scaling distorts the image.
        objGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        'Samotné interpolování
        objGraphics.DrawImage(bmp, New Rectangle(0, 0, newWidth, newHeight), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        objGraphics.Dispose()
        bmp.Dispose()

        'Uložím obrázek jako JPG
        objBitmap.Save(System.IO.Path.Combine(savepath, filename.Substring(0, Len(filename) - 4) & GetSettings("fmask") & ".jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
        objBitmap.Dispose()

    End Sub

    ''' <summary>
    ''' Mirrors save_full but uses the thumbnail keys, the thumbnail text boxes and the tmask
    ''' suffix.
    ''' </summary>
    Private Sub save_thumb(ByVal filename As String, ByVal savepath As String)

        'načtu zdrojový obrázek
        Dim bmp As New Bitmap(System.IO.Path.Combine(path, filename))
        Dim objGraphics As Graphics
        Dim imgwidth As Integer = GetSettings("twidth")
        Dim imgheight As Integer
        Dim height As Integer

        'pokud je tažen check perc, změním nastavení šířky a výšky
        If Me.chck_perc.Checked = True Then
            imgwidth = bmp.Width * (CInt(Me.txt_twidth.Text) / 100)
            imgheight = bmp.Height * (CInt(Me.txt_theight.Text) / 100)
        Else
            If Me.chck_aspect.Checked = True Then
                height = bmp.Height / (bmp.Width / imgwidth)
            Else
                height = GetSettings("theight")
            End If

            If imgheight > imgwidth Then
                imgwidth = height
                imgheight = imgwidth
            Else
                'nechám
                imgheight = height
            End If
        End If

        'Velikost nového obrázku
        Dim newWidth As Integer = imgwidth
        Dim newHeight As Integer = imgheight

        Dim objBitmap As New Bitmap(newWidth, newHeight)
        objGraphics = Graphics.FromImage(objBitmap)
        objGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        'Samotné interpolování
        objGraphics.DrawImage(bmp, New Rectangle(0, 0, newWidth, newHeight), New Rectangle(0, 0, bmp.Width, bmp.Height), GraphicsUnit.Pixel)
        objGraphics.Dispose()
        bmp.Dispose()

        'Uložím obrázek jako JPG
        objBitmap.Save(System.IO.Path.Combine(savepath, filename.Substring(0, Len(filename) - 4) & GetSettings("tmask") & ".jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
        objBitmap.Dispose()

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'načtu nastavení
        LoadSettings()

        'nastavím poslední nastavení
        Me.chck_perc.Checked = GetSettings("percent")
        Me.chck_aspect.Checked = GetSettings("aspect")
        Me.Chck_FullOnly.Checked = GetSettings("thumb")

        ' Assigning Checked raises CheckedChanged only when the value actually changes, so both
        ' handlers are called directly to fill the text boxes and unit labels in every case.
        chck_perc_CheckedChanged(sender, New System.EventArgs)
        chck_aspect_CheckedChanged(sender, New System.EventArgs)


    End Sub

    ''' <summary>
    ''' Aspect mode disables the height boxes and fills the widths from the pixel settings;
    ''' otherwise all four boxes are enabled and filled from the percent or pixel keys, depending on
    ''' chck_perc.
    ''' </summary>
    Private Sub chck_aspect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chck_aspect.CheckedChanged
        'ukáže políčka k editaci, když je odškrtnuto aspect, naopak pokud zaškrtnuto, políčka vypne a vypíše k nim "auto"
        If chck_aspect.Checked = True Then
            Me.txt_theight.Enabled = False
            Me.txt_fheight.Enabled = False
            Me.txt_fwidth.Text = GetSettings("fwidth")
            Me.txt_twidth.Text = GetSettings("twidth")
            Me.txt_theight.Text = "auto"
            Me.txt_fheight.Text = "auto"
        Else
            If chck_perc.Checked = True Then
                Me.txt_theight.Enabled = True
                Me.txt_fheight.Enabled = True
                Me.txt_fwidth.Text = GetSettings("fwperc")
                Me.txt_twidth.Text = GetSettings("twperc")
                Me.txt_fheight.Text = GetSettings("fhperc")
                Me.txt_theight.Text = GetSettings("thperc")
            Else
                Me.txt_theight.Enabled = True
                Me.txt_fheight.Enabled = True
                Me.txt_fwidth.Text = GetSettings("fwidth")
                Me.txt_twidth.Text = GetSettings("twidth")
                Me.txt_fheight.Text = GetSettings("fheight")
                Me.txt_theight.Text = GetSettings("theight")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Percent mode forces aspect off and disables it, so percentages always apply to both sides;
    ''' leaving it restores the saved aspect choice. Either way the aspect handler is rerun to
    ''' reload the boxes for the new units.
    ''' </summary>
    Private Sub chck_perc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chck_perc.CheckedChanged
        'pokud je tažen, odznačím aspect a nastavím jednotky na %
        If Me.chck_perc.Checked = True Then
            Me.chck_aspect.Checked = False
            Me.chck_aspect.Enabled = False
            Me.lbl_unit1.Text = "%"
            Me.lbl_unit2.Text = "%"
            Me.lbl_unit3.Text = "%"
            Me.lbl_unit4.Text = "%"
            Me.chck_aspect_CheckedChanged(sender, New System.EventArgs)
        Else
            Me.chck_aspect.Checked = GetSettings("aspect")
            Me.chck_aspect.Enabled = True
            Me.lbl_unit1.Text = "px"
            Me.lbl_unit2.Text = "px"
            Me.lbl_unit3.Text = "px"
            Me.lbl_unit4.Text = "px"
            Me.chck_aspect_CheckedChanged(sender, New System.EventArgs)
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Hands the link target to the shell, which opens it with the system's default handler.
        System.Diagnostics.Process.Start("http://www.imagetools.example")
    End Sub

    Private Sub btn_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_set.Click
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Lets through only backspace (code 8) and the digits 0 to 9 (codes 48 to 57); setting Handled
    ''' drops any other typed character. The three handlers below repeat this for the other size
    ''' boxes.
    ''' </summary>
    Private Sub txt_fheight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_fheight.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_fwidth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_fwidth.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_theight_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_theight.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txt_twidth_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_twidth.KeyPress
        If (Asc(e.KeyChar) <> 8) Then
            If (Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57) Then
                e.Handled = True
            End If
        End If
    End Sub

End Class
