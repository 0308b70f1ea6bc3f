Imports System.Collections.Generic
Imports System.IO
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread with a message loop, as the program runs, so that the default
''' Form1 instance is the window every test uses, and answers the modal dialogs that the code opens.
''' The stand-in unit keeps its memory in files of the test's own.
''' </summary>
Public Module Ui
    Private ReadOnly started As New ManualResetEvent(False)
    Private invoker As Control
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New List(Of Form)
    ''' <summary>The text of each dialog answered: a message box's message, else the dialog's title.</summary>
    Public ReadOnly Asked As New List(Of String)
    Public Eeprom As String
    Public Ram As String

    Public Sub Run(ByVal action As Action)
        SyncLock started
            If invoker Is Nothing Then
                Dim thread As New Thread(AddressOf MessageLoop)
                thread.IsBackground = True
                thread.SetApartmentState(ApartmentState.STA)
                thread.Start()
                started.WaitOne()
            End If
        End SyncLock
        invoker.Invoke(action)
    End Sub

    Private Sub MessageLoop()
        invoker = New Control()
        invoker.CreateControl()
        Dim handle As IntPtr = invoker.Handle ' Invoke needs the handle made on this thread.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf AnswerDialogs
        timer.Start()
        started.Set()
        Application.Run()
    End Sub

    ''' <summary>
    ''' A new main window, connected to a stand-in unit with empty memory (with sameUnit, to the unit
    ''' of the window before), with no dialog answered yet.
    ''' </summary>
    Public Function Fresh(Optional ByVal sameUnit As Boolean = False) As DalveLin.Form1
        answers.Clear()
        Asked.Clear()
        If Not sameUnit Then
            Eeprom = Path.GetTempFileName()
            Ram = Path.GetTempFileName()
        End If
        Environment.SetEnvironmentVariable("PDCI_EEPROM", Eeprom)
        Environment.SetEnvironmentVariable("PDCI_RAM", Ram)
        Environment.SetEnvironmentVariable("PDCI_DEVICE", Nothing)
        Environment.SetEnvironmentVariable("PDCI_VERSION", Nothing)
        DalveLin.avr_mod.avrConnectStatus = 0
        DalveLin.My.MyProject.Forms.Form1 = Nothing
        Dim form As DalveLin.Form1 = DalveLin.My.MyProject.Forms.Form1
        form.Show()
        Pump(400)
        Return form
    End Function

    ''' <summary>Sets bytes of a memory file of the stand-in unit from addr on.</summary>
    Public Sub Poke(ByVal file As String, ByVal addr As Integer, ParamArray values As Byte())
        Dim data As Byte() = IO.File.ReadAllBytes(file)
        If data.Length < addr + values.Length Then ReDim Preserve data(addr + values.Length - 1)
        values.CopyTo(data, addr)
        IO.File.WriteAllBytes(file, data)
    End Sub

    Public Function Peek(ByVal file As String, ByVal addr As Integer, ByVal count As Integer) As Byte()
        Dim data As Byte() = IO.File.ReadAllBytes(file)
        ReDim Preserve data(Math.Max(data.Length, addr + count) - 1)
        Return data.Skip(addr).Take(count).ToArray()
    End Function

    ''' <summary>One tick of a form's Timer1, as its timer would run it.</summary>
    Public Sub Tick(ByVal form As Form)
        Dim type As Type = form.GetType()
        While type.GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing
            type = type.BaseType
        End While
        type.GetMethod("Timer1_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Lets the message loop run, with its timers, for the given time.</summary>
    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Queues the answers to the next modal dialogs, in order.</summary>
    Public Sub Answer(ParamArray handlers As Action(Of Form)())
        For Each handler In handlers
            answers.Enqueue(handler)
        Next
    End Sub

    Public Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(dialog) dialog.DialogResult = result
    End Function

    ''' <summary>Types the file name into a file dialog and presses Save or Open.</summary>
    Public Function ChooseFile(ByVal fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   For Each c As Control In dialog.Controls
                       If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then c.Text = fileName
                   Next
                   For Each c As Control In dialog.Controls
                       If TypeOf c Is Button AndAlso (c.Text = "Save" OrElse c.Text = "Open") Then CType(c, Button).PerformClick()
                   Next
               End Sub
    End Function

    ''' <summary>Answers each new modal dialog with the next queued answer; with none queued, cancels it.</summary>
    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each dialog As Form In Application.OpenForms
            If Not dialog.Modal OrElse answered.Contains(dialog) Then Continue For
            answered.Add(dialog)
            ' Mono shows a file dialog's form again for the next ShowDialog: answer it again then.
            AddHandler dialog.VisibleChanged, Sub(shown, args) If Not dialog.Visible Then answered.Remove(dialog)
            Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Asked.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
            If answers.Count > 0 Then
                answers.Dequeue()(dialog)
            Else
                dialog.DialogResult = DialogResult.Cancel
            End If
            Exit For
        Next
    End Sub
End Module
