<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: a config.xml of their own, photos, and answers to modal windows.</summary>
Friend Module TestSupport

    ''' <summary>
    ''' Writes a config.xml into a new folder and makes that the working directory, where
    ''' Module1.LoadSettings reads it. Returns the folder.
    ''' </summary>
    Function UseConfig(Optional aspect As Boolean = True, Optional percent As Boolean = False, Optional thumb As Boolean = False) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim config = <configuration>
                         <fmask></fmask><tmask>_thumb</tmask>
                         <fwidth>200</fwidth><fheight>150</fheight><twidth>160</twidth><theight>90</theight>
                         <fwperc>50</fwperc><fhperc>25</fhperc><twperc>10</twperc><thperc>20</thperc>
                         <aspect><%= aspect.ToString() %></aspect>
                         <percent><%= percent.ToString() %></percent>
                         <thumb><%= thumb.ToString() %></thumb>
                     </configuration>
        config.Save(IO.Path.Combine(folder, "config.xml"))
        Environment.CurrentDirectory = folder
        Return folder
    End Function

    ''' <summary>
    ''' Starts a timer that hands each new modal window, in turn, to the next answer and records its
    ''' title in seen; a window beyond the answers is closed. Dispose it after the click.
    ''' </summary>
    Function AnswerModals(seen As List(Of String), ParamArray answers() As Action(Of Form)) As Timer
        Dim timer As New Timer With {.Interval = 100}
        Dim answered As New List(Of Form)
        Dim waited As Integer
        AddHandler timer.Tick,
            Sub()
                Dim window As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(open) open.Modal AndAlso Not answered.Contains(open))
                If window Is Nothing Then Return
                ' Mono's file dialog makes its thumbnails on another thread, and closing it before
                ' they are done can deadlock: each window is answered after half a second.
                waited += 1
                If waited < 5 Then Return
                waited = 0
                answered.Add(window)
                seen.Add(window.Text)
                If answered.Count <= answers.Length Then answers(answered.Count - 1)(window) Else window.Close()
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>Saves a JPG of that size, with a gradient, into folder and returns its path.</summary>
    Function MakePhoto(folder As String, name As String, width As Integer, height As Integer) As String
        Dim file As String = IO.Path.Combine(folder, name)
        Using photo As New Bitmap(width, height), canvas As Graphics = Graphics.FromImage(photo),
              paint As New Drawing2D.LinearGradientBrush(New Point(0, 0), New Point(width, height), Color.Navy, Color.Orange)
            canvas.FillRectangle(paint, 0, 0, width, height)
            photo.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' An answer for the file dialog: its "File name:" box (the combo box with empty text) takes the
    ''' quoted paths, then Open.
    ''' </summary>
    Function OpenFiles(ParamArray files() As String) As Action(Of Form)
        Return Sub(window)
                   Dim fileName As ComboBox = Descendants(window).OfType(Of ComboBox)().First(Function(box) box.Text = "")
                   fileName.Text = String.Join(" ", files.Select(Function(file) """" & file & """"))
                   Accept(window)
               End Sub
    End Function

    ''' <summary>
    ''' An answer for the folder browser: opens its tree down to folder (each node's Tag is its path),
    ''' selects it, then OK.
    ''' </summary>
    Function PickFolder(folder As String) As Action(Of Form)
        Return Sub(window)
                   Dim node As TreeNode = Descendants(window).OfType(Of TreeView)().First().Nodes(0)
                   Do Until node.Tag.ToString() = folder
                       node.Expand()
                       node = node.Nodes.Cast(Of TreeNode)().First(Function(child) (folder & "/").StartsWith(child.Tag.ToString().TrimEnd("/"c) & "/"))
                   Loop
                   node.TreeView.SelectedNode = node
                   Accept(window)
               End Sub
    End Function

    Private Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(child) Descendants(child).Prepend(child))
    End Function

    ''' <summary>Clicks the window's accept button: OK, Open, or Yes in a Yes/No box.</summary>
    Sub Accept(window As Form)
        window.AcceptButton.PerformClick()
    End Sub
End Module
