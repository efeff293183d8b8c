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
    Private work As BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of String)
    ''' <summary>The text of each dialog shown, in order.</summary>
    Public ReadOnly Seen As New List(Of String)
    Private uiThread As Thread

    Public Sub Run(body As Action)
        If uiThread Is Nothing Then
            work = New BlockingCollection(Of Action)
            Dim queue = work
            uiThread = New Thread(Sub() Loop_(queue)) With {.IsBackground = True}
            uiThread.SetApartmentState(ApartmentState.STA)
            uiThread.Start()
        End If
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
            If Not done.Wait(TimeSpan.FromMinutes(1)) Then
                ' The hung body keeps its thread, which answers no more dialogs; later tests get a new one.
                uiThread = Nothing
                Throw New TimeoutException("The UI thread hung")
            End If
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Loop_(queue As BlockingCollection(Of Action))
        Dim answerer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler answerer.Tick, AddressOf AnswerDialogs
        answerer.Start()
        For Each a In queue.GetConsumingEnumerable()
            a()
        Next
    End Sub

    ''' <summary>Queues answers: a button's text, an InputBox's text ("?" cancels), a folder or a colour name.</summary>
    Public Sub Answer(ParamArray values As String())
        Seen.Clear()
        answers.Clear()
        For Each v In values
            answers.Enqueue(v)
        Next
    End Sub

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
        If Thread.CurrentThread IsNot uiThread Then Return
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
                If a = "?" Then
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
    ''' month files hold the given days (see Day), with settings at their defaults.
    ''' </summary>
    Public Function Open(ParamArray days As String()) As Main
        Prepare(days)
        Return Show()
    End Function

    Public Sub Prepare(ParamArray days As String())
        For Each f In Application.OpenForms.OfType(Of Main).ToList()
            f.Close()
        Next
        Answer()
        My.Settings.Reset()
        licenseType = String.Empty
        usedDays = 0
        startPath = Path.Combine(Path.GetTempPath(), "wtt-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(startPath, "data"))
        For Each group In days.GroupBy(Function(d) d.Split("|"c)(0))
            File.WriteAllText(DataFile(group.Key), "<EWTC_DATA>" & String.Concat(group.Select(Function(d) d.Split("|"c)(1))) & "</EWTC_DATA>")
        Next
    End Sub

    Public Function Show() As Main
        My.Forms.Main.Show()
        Pump(300)
        Return My.Forms.Main
    End Function

    ''' <summary>Calls an object's protected On... method, as a control does for its input.</summary>
    Public Sub Raise(target As Object, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
        Pump()
    End Sub

    ''' <summary>Clicks a toolbar or menu item as the mouse does: its strip, or its drop-down's owner, raises the click.</summary>
    Public Sub Click(item As ToolStripItem)
        If item.OwnerItem Is Nothing Then
            Raise(item.Owner, "OnItemClicked", New ToolStripItemClickedEventArgs(item))
        Else
            item.PerformClick()
            Pump()
        End If
    End Sub

    Private explorerLog As String

    ''' <summary>
    ''' Puts first on PATH an explorer that writes each address it is given to a log, and
    ''' empties the log.
    ''' </summary>
    Public Sub RecordExplorer()
        If explorerLog Is Nothing Then
            Dim dir = Path.Combine(Path.GetTempPath(), "wtt-explorer-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(dir)
            explorerLog = Path.Combine(dir, "log")
            File.WriteAllText(Path.Combine(dir, "explorer"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & explorerLog & """" & vbLf)
            Diagnostics.Process.Start("chmod", "+x " & Path.Combine(dir, "explorer")).WaitForExit()
            Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        File.WriteAllText(explorerLog, "")
    End Sub

    ''' <summary>The addresses that explorer was given, once there are count of them (or after 10 s).</summary>
    Public Function Opened(count As Integer) As String()
        Dim until = Now.AddSeconds(10)
        Dim lines As String()
        Do
            Pump(50)
            lines = File.ReadAllLines(explorerLog)
        Loop While lines.Length < count AndAlso Now < until
        Return lines
    End Function

    Public Function DataFile(month As String) As String
        Return Path.Combine(startPath, "data", month & ".xml")
    End Function

    ''' <summary>One day's works, numbered W1, W2 ..., for Open and Prepare.</summary>
    Public Function Day(d As Date, ParamArray works As String()) As String
        Dim xml = Month(d) & "|<D" & d.Day & ">"
        For i = 0 To works.Length - 1
            xml &= "<W" & (i + 1) & works(i)
        Next
        Return xml & "</D" & d.Day & ">"
    End Function

    ''' <summary>A work as the program stores it; ended and lastPaused are "-" while unset.</summary>
    Public Function W(name As String, status As String, began As Date, Optional ended As String = "-", Optional paused As Long = 0, Optional lastPaused As String = "-") As String
        Return String.Format(" name=""{0}"" status=""{1}"" began=""{2}"" ended=""{3}"" paused=""{4}"" last-paused=""{5}"" />", name, status, Stamp(began), ended, paused, lastPaused)
    End Function

    ''' <summary>The stored element of the work of that name on d's day.</summary>
    Public Function Stored(d As Date, name As String) As Xml.XmlElement
        Dim doc As New Xml.XmlDocument
        doc.Load(DataFile(Month(d)))
        Return CType(doc.SelectSingleNode("/EWTC_DATA/D" & d.Day & "/*[@name='" & name & "']"), Xml.XmlElement)
    End Function

    Public Function Names(m As Main) As String()
        Return m.tlv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>Starts the program as the application framework does: its Startup event.</summary>
    Public Sub Start()
        Dim app As Object = My.Application
        GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnStartup", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, {New Microsoft.VisualBasic.ApplicationServices.StartupEventArgs(New ObjectModel.ReadOnlyCollection(Of String)(New List(Of String)))})
    End Sub

    Public Function Stamp(d As Date) As String
        Return Format(d, "yyyy-MM-dd HH:mm:ss")
    End Function

    Public Function Month(d As Date) As String
        Return Format(d, "yyyyMM")
    End Function
End Module
