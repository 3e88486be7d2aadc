Imports AirMusic

Public Class ExButtonTests
    <Fact>
    Public Sub PaintsTheColoursOfItsStateUnlessUserPainted()
        Using host As New Form(), button As New ExButton With {
                .Size = New Size(60, 30), .CornerRadius = 6,
                .NormalColor1 = Color.Red, .NormalColor2 = Color.Red, .NormalBorder = Color.Red,
                .HoverColor1 = Color.Lime, .HoverColor2 = Color.Lime, .HoverBorder = Color.Lime,
                .MouseDownColor1 = Color.Blue, .MouseDownColor2 = Color.Blue, .MouseDownBorder = Color.Blue}
            host.Controls.Add(button)
            host.Show()
            Dim centre As Func(Of Integer) =
                Function()
                    Using shot As New Bitmap(60, 30)
                        button.DrawToBitmap(shot, New Rectangle(0, 0, 60, 30))
                        Return shot.GetPixel(30, 15).ToArgb()
                    End Using
                End Function
            Assert.Equal(Color.Red.ToArgb(), centre())
            Raise(button, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal(Color.Lime.ToArgb(), centre())
            Raise(button, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 15, 0))
            Assert.Equal(Color.Blue.ToArgb(), centre())
            Raise(button, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(Color.Red.ToArgb(), centre())
            button.UserPainted = True
            Assert.NotEqual(Color.Red.ToArgb(), centre())
        End Using
    End Sub
End Class
