' Holds one shared XML settings document that LoadSettings must fill from config.xml before
' GetSettings or SetSettings run. Those two address elements directly under /configuration by key,
' and SaveSettings writes the document back. The log helpers empty a file, or append lines to it,
' in the application's base directory.
Imports System.Xml

Module Module1

    Public settings As XmlDocument = New XmlDocument()

    Public Sub LoadSettings()
        settings.XmlResolver = Nothing
        settings.Load("config.xml")
    End Sub

    Public Function GetSettings(ByVal key As String) As String
        ' For an unknown key, SelectSingleNode returns Nothing, so reading InnerText throws.
        Return settings.SelectSingleNode("/configuration/" & key).InnerText
    End Function

    Public Sub SetSettings(ByVal key As String, ByVal value As String)
        settings.SelectSingleNode("/configuration/" & key).InnerText = value
    End Sub

    Public Sub SaveSettings()
        settings.Save("config.xml")
    End Sub


    Sub logErase(ByVal filename As String)
        Dim sPath As String = AppDomain.CurrentDomain.BaseDirectory
        ' Opening with append set to False truncates the file, or creates it if it is absent.
        Dim sw As IO.StreamWriter = New IO.StreamWriter(sPath & "\" & filename, False)

        sw.Close()

    End Sub

    Sub logw(ByVal co As String, ByVal filename As String)
        Dim applicationPath As String = AppDomain.CurrentDomain.BaseDirectory
        Dim sw As IO.StreamWriter = New IO.StreamWriter(applicationPath & "\" & filename, True)
        Using sw
            sw.WriteLine(co)
        End Using
    End Sub
End Module
