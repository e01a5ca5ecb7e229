''' <summary>
''' Tests Form1, Form2, Form3 and Module1's log helpers by driving their controls directly, each
''' starting from a config.xml that UseConfig writes into a fresh working directory. Form1 is built
''' after UseConfig, so its size boxes, units and check boxes show that file's values. Form2 and
''' Form3 come from the My.Forms default instances. Modal message boxes are answered by an
''' AnswerModals timer while a click runs, and the titles it records are asserted.
''' </summary>
Public Class FormTests

    ''' <summary>The four size boxes: full width, full height, thumbnail width, thumbnail height.</summary>
    Private Function Boxes(main As Form1) As String()
        Return {main.txt_fwidth.Text, main.txt_fheight.Text, main.txt_twidth.Text, main.txt_theight.Text}
    End Function

    ''' <summary>
    ''' Units returns the four labels in the same order as Boxes, so each unit assertion checks all
    ''' four labels at once.
    ''' </summary>
    Private Function Units(main As Form1) As String()
        Return {main.lbl_unit1.Text, main.lbl_unit2.Text, main.lbl_unit3.Text, main.lbl_unit4.Text}
    End Function

    <Fact>
    Sub Start_ShowsTheValuesOfConfig()
        UseConfig(aspect:=False, thumb:=True)
        Using main As New Form1()
            main.Show()
            Assert.False(main.chck_aspect.Checked)
            Assert.False(main.chck_perc.Checked)
            Assert.True(main.Chck_FullOnly.Checked)
            ' With aspect off, both heights show their pixel values from the config (200, 150,
            ' 160, 90), and thumb:=True shows up as Chck_FullOnly checked.
            Assert.Equal({"200", "150", "160", "90"}, Boxes(main))
            Assert.True(main.txt_fheight.Enabled)
            Assert.Equal({"px", "px", "px", "px"}, Units(main))
        End Using
    End Sub

    <Fact>
    Sub SizeModes_PercentSwitchesBoxesAndUnitsAndBringsBackAspect()
        UseConfig(aspect:=True)
        Using main As New Form1()
            main.Show()
            ' With aspect on, both height boxes show "auto" instead of the stored 150 and 90.
            Assert.Equal({"200", "auto", "160", "auto"}, Boxes(main))
            Assert.False(main.txt_theight.Enabled)

            main.chck_perc.Checked = True
            Assert.False(main.chck_aspect.Checked)
            Assert.False(main.chck_aspect.Enabled)
            ' Percent mode turns aspect off and locks it, and it loads the fwperc..thperc values
            ' 50, 25, 10 and 20 into all four boxes.
            Assert.Equal({"50", "25", "10", "20"}, Boxes(main))
            Assert.True(main.txt_fheight.Enabled)
            Assert.Equal({"%", "%", "%", "%"}, Units(main))

            main.chck_perc.Checked = False
            ' Leaving percent mode brings back the aspect state the form started with, along with
            ' the pixel values.
            Assert.True(main.chck_aspect.Checked)
            Assert.True(main.chck_aspect.Enabled)
            Assert.Equal({"200", "auto", "160", "auto"}, Boxes(main))
            Assert.Equal({"px", "px", "px", "px"}, Units(main))
        End Using
    End Sub

    <Fact>
    Sub SizeBoxes_TakeDigitsAndBackspaceOnly()
        UseConfig(aspect:=False)
        ' OnKeyPress is protected on Control, so reflection is the way to raise KeyPress through
        ' the box's handlers without a real keyboard.
        Dim onKeyPress = GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Using main As New Form1()
            main.Show()
            For Each box In {main.txt_fwidth, main.txt_fheight, main.txt_twidth, main.txt_theight}
                ' In ASCII '/' and ':' sit just below '0' and just above '9', so an off-by-one
                ' digit range would fail; ChrW(8) is backspace.
                For Each key In {"a"c, "/"c, ":"c, "7"c, ChrW(8)}
                    Dim press As New KeyPressEventArgs(key)
                    onKeyPress.Invoke(box, {press})
                    ' Handled must be True exactly for rejected keys: "a" gives True, "7" and
                    ' backspace give False.
                    Assert.Equal(Not Char.IsDigit(key) And key <> ChrW(8), press.Handled)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Sub NameMasks_ShowSaveAndRefuseBothEmpty()
        UseConfig()
        Using main As New Form1()
            main.Show()
            ' btn_set opens the default Form2 instance, which the next line fetches.
            main.btn_set.PerformClick()
            Dim masks As Form2 = Global.img2web.My.MyProject.Forms.Form2
            Assert.True(masks.Visible)
            Assert.Equal("", masks.txt_full.Text)
            Assert.Equal("_thumb", masks.txt_thumb.Text)

            ' The file is captured before the refused save so the test can prove it is left byte
            ' for byte unchanged.
            Dim before As String = IO.File.ReadAllText("config.xml")
            masks.txt_thumb.Text = ""
            Dim seen As New List(Of String)
            Using AnswerModals(seen, AddressOf Accept)
                masks.btn_saveset.PerformClick()
            End Using
            ' Both masks empty gives one "Pozor" box, no write, and a Form2 that stays open.
            Assert.Equal({"Pozor"}, seen)
            Assert.Equal(before, IO.File.ReadAllText("config.xml"))
            Assert.False(masks.IsDisposed)

            masks.txt_full.Text = "_web"
            masks.txt_thumb.Text = "_small"
            ' seen is reused, so the second save's "Informace" title is appended after the first
            ' run's "Pozor".
            Using AnswerModals(seen, AddressOf Accept)
                masks.btn_saveset.PerformClick()
            End Using
            Assert.Equal({"Pozor", "Informace"}, seen)
            Assert.True(masks.IsDisposed)
            Dim saved = XDocument.Load("config.xml").Root
            Assert.Equal("_web", saved.<fmask>.Value)
            Assert.Equal("_small", saved.<tmask>.Value)
        End Using
    End Sub

    <Fact>
    Sub ProgressWindow_HidesCloseButtonUntilShownAndItCloses()
        Dim window As Form3 = Global.img2web.My.MyProject.Forms.Form3
        window.Show()
        Assert.False(window.btn_close.Visible)
        ' PerformClick only raises Click on a visible, enabled button, so the hidden button is
        ' shown first.
        window.btn_close.Visible = True
        window.btn_close.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Sub LogErase_EmptiesTheLogThatLogwAppendsTo_WhenStartedElsewhere()
        UseConfig()
        Dim name As String = IO.Path.GetRandomFileName()
        ' logw resolves the name against the application base directory, not the working directory
        ' that UseConfig changed.
        Dim log As String = AppDomain.CurrentDomain.BaseDirectory & "\" & name
        Module1.logw("old", name)
        Module1.logErase(name)
        Module1.logw("new", name)
        ' Only "new" is left, so logErase emptied the file and logw then appended to it.
        Assert.Equal({"new"}, IO.File.ReadAllLines(log))
        ' The log sits in the base directory rather than the temporary folder, so it is removed
        ' here.
        IO.File.Delete(log)
    End Sub
End Class
