Imports System.Reflection

''' <summary>
''' Drives a shown Form1 the way the window's own events do: the cursor is put on the screen before
''' a mouse event is raised, because the form reads Cursor.Position, and a message box is read and
''' closed from a timer that ticks in its modal loop.
''' </summary>
Module Ui
    Private Const Inside As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Function Shown() As Form1
        Dim form As New Form1
        form.Show()
        Pump()
        Return form
    End Function

    Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Function Raise(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Inside Or BindingFlags.Public).Invoke(target, args)
    End Function

    Sub MoveTo(form As Form1, x As Integer, y As Integer)
        Cursor.Position = form.PointToScreen(New Point(x, y))
        Raise(form, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, x, y, 0))
        Pump()
    End Sub

    Sub ClickAt(form As Form1, x As Integer, y As Integer)
        MoveTo(form, x, y)
        Raise(form, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
        Pump()
    End Sub

    Sub Press(button As Button)
        Raise(button, "OnClick", EventArgs.Empty)
        Pump()
    End Sub

    Sub Key(form As Form1, keyData As Keys)
        Raise(form, "ProcessDialogKey", keyData)
        Pump()
    End Sub

    Function PixelAt(form As Form1, x As Integer, y As Integer) As Color
        Using shot As Bitmap = form.CaptureControl(form)
            Return shot.GetPixel(x, y)
        End Using
    End Function

    ''' <summary>Runs action and returns the text of the message box it shows, Nothing if none.</summary>
    Function MessageOf(action As Action) As String
        Dim text As String = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms
                        Dim field As FieldInfo = box.GetType().GetField("msgbox_text", Inside)
                        If field Is Nothing Then Continue For
                        timer.Stop()
                        text = field.GetValue(box)
                        box.Close()
                        Exit For
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return text
    End Function
End Module
