Imports System.Net
Imports System.IO
Imports System.Windows.Forms
Public Class Form1
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '''''''AUTOUPDATER
        Try
            Dim request As HttpWebRequest = WebRequest.Create(ConfigurationManager.AppSettings("UpdateUrl"))
            Dim response As HttpWebResponse
            ' GetResponse throws on a network failure or an error status; the update check then ends
            ' at the Catch below and the login check still runs.
            response = request.GetResponse()
            ''''READ THE RESPONSE
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            ''''READ STREAM TO THE END
            Dim newVersion As String
            newVersion = sr.ReadToEnd
            response.Close()
            Dim oldVersion As String
            oldVersion = Application.ProductVersion
            If Not newVersion.Contains(oldVersion) Then
                ' Cancel in either box below skips the download page; the login check still follows.
                If MessageBox.Show("New update available for Alureon!", "Alureon", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK AndAlso
                   MessageBox.Show("Downloading new update, please do not close Alureon!", "Alureon", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                    System.Diagnostics.Process.Start("https://downloads.example/alureon-update")
                End If
            End If
        Catch ex As WebException
        End Try
        ''''''''''''''EXECUTABLE PORTION OF THE SOFTWARE''''''''''''''''''''''''''''''''''''''
        If TextBox1.Text = "Tomas" And TextBox2.Text = "PASSWORD_PLACEHOLDER_1" Then
            ' Shell does not wait for the program. If the file is missing it throws before the
            ' greeting.
            Shell(ConfigurationManager.AppSettings("TesterPath"), vbMinimizedFocus)
            MessageBox.Show("Logging in, Tomas!", "Alureon", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBox.Show("fixed autoupdater, no need to worry my sweet child", "suicidal changelog", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        ElseIf TextBox1.Text = "Henrik" And TextBox2.Text = "PASSWORD_PLACEHOLDER_2" Then
            Shell(ConfigurationManager.AppSettings("TesterPath"), vbMinimizedFocus)
            MessageBox.Show("Logging in, Henrik!", "Alureon", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBox.Show("fixed autoupdater, no need to worry my sweet child", "suicidal changelog", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        ElseIf TextBox1.Text = "TestBank" And TextBox2.Text = "Test" Then
            Shell(ConfigurationManager.AppSettings("TesterPath"), vbMinimizedFocus)
            MessageBox.Show("Logging in, Tester!", "Alureon", MessageBoxButtons.OK, MessageBoxIcon.Information)
            MessageBox.Show("fixed autoupdater, no need to worry my sweet child", "suicidal changelog", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' This checks a different address than Button1 and also reports when the version is current.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim request As HttpWebRequest = WebRequest.Create(ConfigurationManager.AppSettings("VersionUrl"))
            Dim response As HttpWebResponse
            response = request.GetResponse()
            ''''READ THE RESPONSE
            Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
            ''''READ STREAM TO THE END
            Dim newVersion As String
            newVersion = sr.ReadToEnd
            response.Close()
            Dim oldVersion As String
            oldVersion = Application.ProductVersion
            If newVersion.Contains(oldVersion) Then
                MessageBox.Show("You're running the latist Firmware!", "Alureon", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            Else
                If MessageBox.Show("New update available for Alureon!", "Alureon", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK AndAlso
                   MessageBox.Show("Downloading new update, please do not close Alureon!", "Alureon", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                    System.Diagnostics.Process.Start("https://downloads.example/alureon-update")
                End If
            End If
        Catch ex As WebException
            MessageBox.Show(ex.Message, "Alureon", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged

    End Sub
End Class
