Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as the program does and reaches its private state by reflection.
''' </summary>
Public Module Game

    ''' <summary>
    ''' Instance members of either visibility, so Form1's private fields and protected methods are
    ''' reachable, while Shared members are not.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    Public Function StartForm() As Form1
        ' Relative paths then resolve against the test output folder, which the music test's
        ' File.Exists check on sound/... depends on.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim f As New Form1()
        ' Show raises Load, so everything the form sets up on loading is done before a test reads
        ' or ticks it.
        f.Show()
        Return f
    End Function

    ''' <summary>A field, or a control that the designer declared WithEvents (a property).</summary>
    Public Function GetValue(f As Form1, name As String) As Object
        ' Fields are tried first. Designer controls declared WithEvents are properties in VB, so a
        ' name with no field falls through to GetProperty, and a name matching neither ends in a
        ' NullReferenceException.
        Dim field = GetType(Form1).GetField(name, Flags)
        If field IsNot Nothing Then Return field.GetValue(f)
        Return GetType(Form1).GetProperty(name, Flags).GetValue(f)
    End Function

    Public Sub SetValue(f As Form1, name As String, value As Object)
        ' Only fields are handled, and the value must fit the field's type or SetValue throws.
        GetType(Form1).GetField(name, Flags).SetValue(f, value)
    End Sub

    Public Function CallSub(f As Form1, name As String, ParamArray args() As Object) As Object
        ' The lookup is by name alone, so an overloaded name throws AmbiguousMatchException, and
        ' exceptions from the method come back wrapped in TargetInvocationException.
        Return GetType(Form1).GetMethod(name, Flags).Invoke(f, args)
    End Function

    Public Sub Tick(f As Form1, Optional count As Integer = 1)
        For i As Integer = 1 To count
            ' Invoking the handler directly makes each call exactly one game tick, whether or not
            ' Timer1 is enabled.
            CallSub(f, "Timer1_Tick", f, EventArgs.Empty)
        Next
    End Sub
    Public Sub ClickItem(f As Form1, name As String)
        DirectCast(GetValue(f, name), ToolStripMenuItem).PerformClick()
    End Sub

    Public Function Checked(f As Form1, name As String) As Boolean
        Return DirectCast(GetValue(f, name), ToolStripMenuItem).Checked
    End Function

    Public Sub Press(f As Form1, key As Keys)
        ' OnKeyDown is protected, hence the reflective call, and it raises the form's KeyDown
        ' handlers as a real key press would.
        CallSub(f, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Public Sub Release(f As Form1, key As Keys)
        CallSub(f, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    Public Sub MoveMouse(f As Form1, x As Integer, y As Integer)
        ' Only the position is given; buttons, clicks and wheel delta are all zero.
        CallSub(f, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
    End Sub

    Public Function Flat(color As Color) As Bitmap
        ' Tests swap these solid squares into picture boxes, so the colour of one sampled pixel
        ' shows which image was drawn.
        Dim b As New Bitmap(128, 128)
        Using g = Graphics.FromImage(b)
            g.Clear(color)
        End Using
        Return b
    End Function

    ''' <summary>Draws with one of the form's Draw/Display subs on an empty canvas.</summary>
    Public Function Render(f As Form1, name As String, ParamArray more() As Object) As Bitmap
        ' A new 1280x720 bitmap starts fully transparent, so any pixel with non-zero alpha was
        ' painted by the sub; extra arguments follow the canvas.
        Dim canvas As New Bitmap(1280, 720)
        CallSub(f, name, New Object() {canvas}.Concat(more).ToArray())
        Return canvas
    End Function

    ''' <summary>Counts the pixels (every second one) that a Draw/Display sub paints on an empty canvas.</summary>
    Public Function PaintedPixels(f As Form1, name As String, ParamArray more() As Object) As Integer
        Using canvas = Render(f, name, more)
            Dim count = 0
            ' Sampling every second column and row checks 640x360 points, so a mark thinner than 2
            ' px can be missed.
            For x = 0 To 1279 Step 2
                For y = 0 To 719 Step 2
                    If canvas.GetPixel(x, y).A <> 0 Then count += 1
                Next
            Next
            ' Returning inside Using still disposes the canvas.
            Return count
        End Using
    End Function

End Module
