Imports System.Drawing
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
    <Fact>
    Public Sub OpensTheLoginWindow()
        Using form As New Form1()
            form.Show()
            Assert.Equal("Alureon", form.Text)
            Assert.True(TypeOf form.Controls("TextBox1") Is TextBox)
            Assert.True(TypeOf form.Controls("TextBox2") Is TextBox)
            Assert.Equal("Login!", form.Controls("Button1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordBoxShowsTheSameMaskForAnyPassword()
        Using form As New Form1()
            form.Show()
            Dim box = form.Controls("TextBox2")
            Dim shown = Function(password As String)
                            box.Text = password
                            Dim image As New Bitmap(box.Width, box.Height)
                            box.DrawToBitmap(image, New Rectangle(0, 0, box.Width, box.Height))
                            Dim png As New IO.MemoryStream()
                            image.Save(png, Imaging.ImageFormat.Png)
                            Return png.ToArray()
                        End Function
            Assert.Equal(shown("secret"), shown("public"))
        End Using
    End Sub
End Class
