Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test bodies on one STA thread, where My.Forms.Main lives, and answers the dialogs that
''' the program shows (MsgBox, InputBox, folder and colour dialogs, About) from a queue.
''' </summary>
Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of String)
    ''' <summary>The text of each dialog shown, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private uiThread As Thread

    Public Sub Run(body As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(AddressOf Loop_) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("UI thread hung")
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Loop_()
        Dim answerer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler answerer.Tick, AddressOf AnswerDialogs
        answerer.Start()
        For Each a In work.GetConsumingEnumerable()
            a()
        Next
    End Sub

    ''' <summary>Queues answers: a button's text, an InputBox's text (Nothing cancels), a folder or a colour name.</summary>
    Public Sub Answer(ParamArray values As String())
        Seen.Clear()
        answers.Clear()
        For Each v In values
            answers.Enqueue(v)
        Next
    End Sub

    Public Function Unanswered() As Integer
        Return answers.Count
    End Function

    Private Function Field(obj As Object, name As String) As Object
        Dim t = obj.GetType()
        Do Until t Is Nothing
            Dim f = t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance)
            If f IsNot Nothing Then Return f.GetValue(obj)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Private Sub Click(f As Form, text As String)
        For Each b In Controls(f).OfType(Of Button)()
            If b.Text.Replace("&", "") = text Then b.PerformClick() : Return
        Next
        Throw New InvalidOperationException("No button " & text)
    End Sub

    Private Function Controls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Controls(x)))
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For
            Dim a As String = If(answers.Count > 0, answers.Dequeue(), "?")
            Dim box = Controls(f).OfType(Of TextBox).FirstOrDefault()
            If f.GetType().Name = "MessageBoxForm" Then
                Seen.Add(CStr(Field(f, "msgbox_text")))
                Click(f, If(a = "?", If(Controls(f).OfType(Of Button).Count > 1, "Cancel", "OK"), a))
            ElseIf TypeOf f Is About Then
                Seen.Add(DirectCast(f, About).lLicenseType.Text)
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim owner = Field(f, "owner")
                Seen.Add(owner.GetType().Name)
                If TypeOf owner Is FolderBrowserDialog AndAlso a <> "?" Then
                    DirectCast(owner, FolderBrowserDialog).SelectedPath = a
                ElseIf TypeOf owner Is ColorDialog AndAlso a <> "?" Then
                    DirectCast(owner, ColorDialog).Color = Color.FromName(a)
                End If
                Click(f, If(a = "?", "Cancel", "OK"))
            ElseIf box IsNot Nothing Then
                Seen.Add(Controls(f).OfType(Of Label).First().Text)
                If a Is Nothing OrElse a = "?" Then
                    Click(f, "Cancel")
                Else
                    box.Text = a
                    Click(f, "OK")
                End If
            End If
        Next
    End Sub

    ''' <summary>Lets the form handle its messages and timers for a while.</summary>
    Public Sub Pump(Optional milliseconds As Integer = 100)
        Dim until = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>
    ''' Shows a new main form, as the program does, over a new folder of its own whose data\
    ''' holds the given month files (name yyyyMM, XML), with settings at their defaults.
    ''' </summary>
    Public Function Open(ParamArray files As String()) As Main
        For Each f In Application.OpenForms.OfType(Of Main).ToList()
            f.Close()
        Next
        My.Settings.Reset()
        licenseType = String.Empty
        usedDays = 0
        startPath = Path.Combine(Path.GetTempPath(), "wtt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(startPath, "data"))
        For i = 0 To files.Length - 1 Step 2
            File.WriteAllText(DataFile(files(i)), files(i + 1))
        Next
        My.Forms.Main.Show()
        Pump(300)
        Return My.Forms.Main
    End Function

    Public Function DataFile(month As String) As String
        Return Path.Combine(startPath, "data", month & ".xml")
    End Function

    ''' <summary>A month file with one day's works, each given as name, status, began, ended, paused, last-paused.</summary>
    Public Function Works(day As Date, ParamArray w As String()) As String
        Dim xml = "<EWTC_DATA><D" & day.Day & ">"
        For i = 0 To w.Length - 1 Step 6
            xml &= String.Format("<W{0} name=""{1}"" status=""{2}"" began=""{3}"" ended=""{4}"" paused=""{5}"" last-paused=""{6}"" />", i \ 6 + 1, w(i), w(i + 1), w(i + 2), w(i + 3), w(i + 4), w(i + 5))
        Next
        Return xml & "</D" & day.Day & "></EWTC_DATA>"
    End Function

    Public Function Stamp(d As Date) As String
        Return Format(d, "yyyy-MM-dd HH:mm:ss")
    End Function

    Public Function Month(d As Date) As String
        Return Format(d, "yyyyMM")
    End Function
End Module
