''' <summary>
''' Plays a start-up Flash movie on load, finding the file by walking the folders above the running
''' assembly, and opens a web page from the link label.
''' </summary>
Public Class frmAbout

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub lblWebLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebLink.LinkClicked

        Call Process.Start("IExplore.exe", "www.sampledev.example")
        ' Recolors the link to show it has been clicked.
        lblWebLink.ForeColor = Color.Crimson
    End Sub

    Private Sub Get_Flash_Object(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Loading Flash file used as start-up graphic.
        Dim strFilePath As String
        strFilePath = Get_FilePath("ChimpRev01.swf")
        ' An empty result means the file was not found, so the Flash control gets no movie.
        If strFilePath <> String.Empty Then
            With objFlashMonkey
                .Movie = strFilePath
                .Play()
            End With
        End If

    End Sub

    Private Function Get_FilePath(ByVal strFileName As String) As String

        Dim bFileFound As Boolean = False
        Dim strTemp As String

        Dim strPath As String = String.Empty

        strPath = System.IO.Path.GetDirectoryName( _
        New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath)
        ' The trailing backslash lets the loop test the assembly's own folder as its last
        ' candidate.
        If Not strPath.Substring(Len(strPath) - 1, 1) = "\" Then
            strPath = strPath & "\"
        End If

        ' Searching from character 4 skips the drive root, so for C:\App\Bin\ the candidates are
        ' C:\App\ then C:\App\Bin\, and the shallowest folder holding the file wins.
        Dim iPos As Integer = 4
        Do While (InStr(iPos, strPath, "\") <> 0)
            strTemp = strPath.Substring(0, InStr(iPos, strPath, "\"))
            iPos = InStr(iPos, strPath, "\") + 1
            If System.IO.File.Exists(strTemp & strFileName) Then
                bFileFound = True
                Exit Do
            End If
        Loop
        'Set find files path to retrieve information.
        If bFileFound Then
            Return (strTemp & strFileName)
        Else
            Return String.Empty
        End If

    End Function


End Class
