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
End Class
