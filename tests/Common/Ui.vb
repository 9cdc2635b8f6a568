Imports System.Reflection

''' <summary>
''' Helpers of the tests that drive the programs' windows: the message loop and the modal
''' message boxes that the code opens with MsgBox.
''' </summary>
Public Module Ui

    ''' <summary>Runs the message loop until condition holds; False when seconds ran out.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 20) As Boolean
        Dim limit As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition()
            If DateTime.Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs action and answers every message box that opens meanwhile with answer; returns their
    ''' texts, one a line.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal answer As DialogResult = DialogResult.OK) As String
        Dim texts As New Text.StringBuilder
        Dim watch As New Timer With {.Interval = 50}
        AddHandler watch.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.GetType().Name = "MessageBoxForm" Then
                                           texts.AppendLine(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                                           f.DialogResult = answer
                                           Exit For
                                       End If
                                   Next
                               End Sub
        watch.Start()
        Try
            action()
            WaitFor(Function() False, 0.3)
        Finally
            watch.Stop()
        End Try
        Return texts.ToString()
    End Function

    ''' <summary>Runs xdotool with args; returns what it printed, trimmed.</summary>
    Public Function Xdotool(ByVal args As String) As String
        Using p = Process.Start(New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim said = p.StandardOutput.ReadToEnd().Trim()
            p.WaitForExit()
            Return said
        End Using
    End Function

    ''' <summary>Raises a control's event as a user would, through its protected On* method.</summary>
    Public Sub Raise(ByVal c As Control, ByVal name As String, Optional ByVal e As EventArgs = Nothing)
        Dim m As MethodInfo = GetType(Control).GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic)
        m.Invoke(c, New Object() {If(e, EventArgs.Empty)})
    End Sub
End Module
