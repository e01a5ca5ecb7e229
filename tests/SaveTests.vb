''' <summary>
''' Runs Form1's save end to end. Photos writes two photos, a 400 x 300 and b 300 x 400, with a
''' config next to them, and Save presses btn_save while AnswerModals picks the target folder. The
''' test then reads back the written JPG names, their pixel sizes, and config.xml. Photos sets the
''' shared fields a and b, so it must run before Save.
''' </summary>
Public Class SaveTests

    ''' <summary>
    ''' These hold the paths of the most recent photos: Photos sets them, and Save and the asserts
    ''' read them.
    ''' </summary>
    Private a, b As String

    ''' <summary>Makes a.jpg (400 x 300) and b.jpg (300 x 400) beside a config.xml of these choices.</summary>
    Private Function Photos(Optional aspect As Boolean = True, Optional percent As Boolean = False, Optional thumb As Boolean = False) As String
        ' UseConfig also makes the folder the working directory, so later reads of "config.xml"
        ' refer to this folder.
        Dim folder As String = UseConfig(aspect, percent, thumb)
        a = MakePhoto(folder, "a.jpg", 400, 300)
        b = MakePhoto(folder, "b.jpg", 300, 400)
        Return folder
    End Function

    ''' <summary>Takes both photos as btn_open does, then presses "Uložit soubory" with these answers; returns the titles seen.</summary>
    Private Function Save(main As Form1, ParamArray answers() As Action(Of Form)) As List(Of String)
        main.filenames = {a, b}
        main.path = IO.Path.GetDirectoryName(a)
        main.ImagesToConversion = 2
        Dim seen As New List(Of String)
        Using AnswerModals(seen, answers)
            main.btn_save.PerformClick()
        End Using
        Return seen
    End Function

    ''' <summary>The names in folder, each with its size, in order.</summary>
    Private Function Written(folder As String) As String()
        ' The files are sorted so the expected arrays can list them in a fixed order.
        Return IO.Directory.GetFiles(folder, "*.jpg").OrderBy(Function(file) file).Select(
            Function(file)
                ' Disposing the image releases the lock that Image.FromFile holds on the file.
                Using picture As Image = Image.FromFile(file)
                    Return IO.Path.GetFileName(file) & " " & picture.Width & "x" & picture.Height
                End Using
            End Function).ToArray()
    End Function

    <Fact>
    Sub Convert_TwoPhotosInAspectMode_WritesCopiesAndThumbnailsAndSavesTheSettings()
        Dim target As String = IO.Directory.CreateDirectory(IO.Path.Combine(Photos(aspect:=True), "web")).FullName
        Using main As New Form1()
            main.Show()
            main.txt_fwidth.Text = "240"
            main.txt_twidth.Text = "100"
            Assert.Equal({"Browse For Folder"}, Save(main, PickFolder(target)))
        End Using
        ' Height follows width by the photo's ratio: a gives 300*240/400 = 180 and 300*100/400 =
        ' 75, while b gives 400*240/300 = 320 and 400*100/300 = 133.3, which becomes 133.
        Assert.Equal({"a.jpg 240x180", "a_thumb.jpg 100x75", "b.jpg 240x320", "b_thumb.jpg 100x133"}, Written(target))
        Dim saved = XDocument.Load("config.xml").Root
        ' The typed widths 240 and 100 are saved together with the mode flags.
        Assert.Equal({"240", "100", "True", "False", "False"}, {saved.<fwidth>.Value, saved.<twidth>.Value, saved.<aspect>.Value, saved.<percent>.Value, saved.<thumb>.Value})
    End Sub

    <Fact>
    Sub Convert_FixedPercentAndNoThumbnailModes_AndProgressEnds()
        Dim target As String = IO.Directory.CreateDirectory(IO.Path.Combine(Photos(aspect:=False, thumb:=True), "fixed")).FullName
        Using main As New Form1()
            main.Show()
            Save(main, PickFolder(target))
        End Using
        ' With aspect off, both photos get the fixed 200x150 whatever their orientation, and
        ' thumb:=True means no thumbnails are written.
        Assert.Equal({"a.jpg 200x150", "b.jpg 200x150"}, Written(target))
        Dim progress As Form3 = Global.img2web.My.MyProject.Forms.Form3
        Assert.Equal("Zpracováno 2 z 2 souborů.", progress.lbl_progress.Text)
        Assert.Equal(2, progress.progress_fin.Value)
        Assert.True(progress.btn_close.Visible)
        ' The progress window is closed before the second run.
        progress.Close()

        target = IO.Directory.CreateDirectory(IO.Path.Combine(Photos(percent:=True), "percent")).FullName
        Using main As New Form1()
            main.Show()
            Save(main, PickFolder(target))
        End Using
        ' Percent mode works per axis with full at 50% x 25% and thumbnails at 10% x 20%, so a
        ' 400x300 gives 200x75 and 40x60, and b 300x400 gives 150x100 and 30x80.
        Assert.Equal({"a.jpg 200x75", "a_thumb.jpg 40x60", "b.jpg 150x100", "b_thumb.jpg 30x80"}, Written(target))
        Assert.Equal("True", XDocument.Load("config.xml").Root.<percent>.Value)
        Global.img2web.My.MyProject.Forms.Form3.Close()
    End Sub

    <Fact>
    Sub Convert_WithoutPhotosOrRefusedOverwrite_WritesNothing()
        Dim source As String = Photos()
        Dim config As String = IO.File.ReadAllText("config.xml")
        Dim originals = {IO.File.ReadAllBytes(a), IO.File.ReadAllBytes(b)}
        Using main As New Form1()
            main.Show()
            Dim seen As New List(Of String)
            Using AnswerModals(seen, AddressOf Accept)
                ' With no photos chosen, the save shows only one "Informace" box.
                main.btn_save.PerformClick()
            End Using
            Assert.Equal({"Informace"}, seen)

            Dim refuse = Sub(window As Form) window.Controls.OfType(Of Button)().First(Function(button) button.Text = "No").PerformClick()
            ' The folder browser is accepted as it opens, and the following "Pozor!" question is
            ' answered No.
            Assert.Equal({"Browse For Folder", "Pozor!"}, Save(main, AddressOf Accept, refuse))
        End Using
        Assert.Equal({"a.jpg 400x300", "b.jpg 300x400"}, Written(source))
        ' After the refusal the originals, the folder listing and config.xml are all unchanged, so
        ' no settings were saved either.
        Assert.Equal(originals, {IO.File.ReadAllBytes(a), IO.File.ReadAllBytes(b)})
        Assert.Equal(config, IO.File.ReadAllText("config.xml"))
    End Sub
End Class
