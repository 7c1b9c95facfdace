Imports System.Reflection

' The tests share the working folder and Form1's default instance, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module Helpers
    ''' <summary>
    ''' Shows Form1's default instance, as My.Application does, from a clean working folder of its
    ''' own; conf, when given, is written to mtdata/MeetingTimer.conf first.
    ''' </summary>
    Friend Function OpenMain(Optional conf As String = Nothing) As Form1
        Dim folder As String = Path.Combine(Path.GetTempPath(), "mt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        If conf IsNot Nothing Then
            Directory.CreateDirectory(Path.Combine(folder, "mtdata"))
            File.WriteAllText(Path.Combine(folder, "mtdata", "MeetingTimer.conf"), conf)
        End If
        Directory.SetCurrentDirectory(folder)
        Dim main As Form1 = Global.MeetingTimer.My.MyProject.Forms.Form1
        main.Show()
        Return main
    End Function

    ''' <summary>Opens the settings dialog on the main window, as SETTING does, but modeless.</summary>
    Friend Function OpenSettings(main As Form1) As Form2
        Dim settings As New Form2 With {.Opener = main}
        settings.Show()
        Return settings
    End Function

    ''' <summary>
    ''' Runs the action and returns each message box it showed as "caption|text", closing it; a
    ''' modal dialog of the program's own is handed to onDialog until it closes.
    ''' </summary>
    Friend Function Messages(action As Action, Optional onDialog As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick,
                Sub()
                    For Each window As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If window.GetType().Name = "MessageBoxForm" Then
                            Dim text As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            seen.Add(window.Text & "|" & CStr(text.GetValue(window)))
                            window.Close()
                        ElseIf window.Modal AndAlso onDialog IsNot Nothing Then
                            onDialog(window)
                        End If
                    Next
                End Sub
            closer.Start()
            action()
        End Using
        Return seen
    End Function

    ''' <summary>The text that a message shows, without its ID.</summary>
    Friend Function Shown(message As String) As String
        Return message.Split(":"c)(1)
    End Function

    ''' <summary>The message box that ShowMessage makes of a message, as Messages returns it.</summary>
    Friend Function Box(caption As String, message As String) As String
        Return caption & "|" & Shown(message)
    End Function

    ''' <summary>The cost that the main window shows, as a number.</summary>
    Friend Function Cost(main As Form1) As Integer
        Return CInt(main.txtCost.Text.Replace(",", ""))
    End Function

    ''' <summary>Pumps the message loop until the condition holds or five seconds pass.</summary>
    Friend Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Now.AddSeconds(5)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>Enters the scheduled start and end in the time lists.</summary>
    Friend Sub Schedule(main As Form1, start As Date, finish As Date)
        main.cmbHourStart.Text = start.ToString("HH")
        main.cmbMinStart.Text = start.ToString("mm")
        main.cmbHourEnd.Text = finish.ToString("HH")
        main.cmbMinEnd.Text = finish.ToString("mm")
    End Sub

    ''' <summary>This minute, to the minute.</summary>
    Friend Function ThisMinute() As Date
        Dim clock As Date = Now
        Return New Date(clock.Year, clock.Month, clock.Day, clock.Hour, clock.Minute, 0)
    End Function

    ''' <summary>An hour from this minute, or 23:59 where that would pass midnight.</summary>
    Friend Function LaterToday() As Date
        Dim minute As Date = ThisMinute()
        Return If(minute.AddHours(1).Date = minute.Date, minute.AddHours(1), minute.Date.AddHours(23).AddMinutes(59))
    End Function

    ''' <summary>Enters the attendee counts, one per position.</summary>
    Friend Sub Attend(main As Form1, ParamArray counts() As String)
        Dim boxes() As TextBox = {main.txtNum_0, main.txtNum_1, main.txtNum_2, main.txtNum_3, main.txtNum_4}
        For i As Integer = 0 To 4
            boxes(i).Text = counts(i)
        Next
    End Sub
End Module

''' <summary>Closes every window that a test left open, so that the next starts from none.</summary>
Public MustInherit Class WindowTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
    End Sub
End Class
