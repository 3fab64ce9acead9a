Imports System.IO
Imports System.Net
Imports System.Text

' Keeps the add-on service guide (<StartupPath>\manual\e클릭부가서비스.pdf) in step with the manual server.
' The server is the setting TORNENOR_MANUAL_URL (default http://localhost/emr/manual/): it serves
' manualVersion.txt and the PDF. When no server answers, the local copy stays as it is.
Public Class clsASPdfController

    Public Shared ReadOnly Save As New clsASPdfController

    Const pdfFileName As String = "e클릭부가서비스.pdf"
    Const versionFileName As String = "manualVersion.txt"

    Private ReadOnly Property ServerUrl As String
        Get
            Dim url As String = Environment.GetEnvironmentVariable("TORNENOR_MANUAL_URL")
            If Trim(url) = "" Then url = "http://localhost/emr/manual/"
            If Not url.EndsWith("/") Then url &= "/"
            Return url
        End Get
    End Property

    Public Sub SetUpdate()
        Dim manualDir As String = Path.Combine(Application.StartupPath, "manual")
        Dim pdfPath As String = Path.Combine(manualDir, pdfFileName)
        Dim versionPath As String = Path.Combine(manualDir, versionFileName)

        Try
            Dim serverVersion As String = Encoding.UTF8.GetString(Download(ServerUrl & versionFileName)).Trim()
            Dim localVersion As String = ""
            If File.Exists(versionPath) Then localVersion = File.ReadAllText(versionPath).Trim()
            If serverVersion = localVersion AndAlso File.Exists(pdfPath) Then Exit Sub

            Dim pdfData As Byte() = Download(ServerUrl & Uri.EscapeDataString(pdfFileName))
            ' Only a PDF replaces the local copy (an error page does not).
            If pdfData.Length < 5 OrElse Encoding.ASCII.GetString(pdfData, 0, 5) <> "%PDF-" Then Exit Sub

            Directory.CreateDirectory(manualDir)
            File.WriteAllBytes(pdfPath & ".tmp", pdfData)
            File.Copy(pdfPath & ".tmp", pdfPath, True)
            File.Delete(pdfPath & ".tmp")
            File.WriteAllText(versionPath, serverVersion)
        Catch ex As Exception
            ' No manual server answered: the guide opens from the local copy.
        End Try
    End Sub

    Private Function Download(url As String) As Byte()
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.Timeout = 3000
        request.ReadWriteTimeout = 10000
        Using response As WebResponse = request.GetResponse(),
              body As Stream = response.GetResponseStream(),
              buffer As New MemoryStream()
            body.CopyTo(buffer)
            Return buffer.ToArray()
        End Using
    End Function

End Class
