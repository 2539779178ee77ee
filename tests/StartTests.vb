''' <summary>
''' Checks the state right after StartForm and after one tick. Every non-public PictureBox field of
''' Form1, found by reflection, must hold an image. Timer1 must be running, and m_GameTime must step
''' from -1600 to -1599. A 1280×720 background appears only after that tick.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartLoadsPicturesAndOneTickDrawsAFrame()
        Using f = StartForm()
            Dim boxes = GetType(Form1).GetFields(Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
                Where(Function(p) p.FieldType Is GetType(PictureBox)).Select(Function(p) DirectCast(p.GetValue(f), PictureBox)).ToList()
            Assert.NotEmpty(boxes)
            Assert.All(boxes, Sub(b) Assert.NotNull(b.Image))
            Assert.True(DirectCast(GetValue(f, "Timer1"), Timer).Enabled)
            Assert.Equal(-1600, GetValue(f, "m_GameTime"))
            Assert.Null(f.BackgroundImage)
            Tick(f)
            Assert.Equal(-1599, GetValue(f, "m_GameTime"))
            Assert.Equal(New Size(1280, 720), f.BackgroundImage.Size)
        End Using
    End Sub

End Class
