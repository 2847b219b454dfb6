Imports System.Reflection
Imports FENVOBEX

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main form as the start makes it, in a folder of its own, and plays the
''' user: it answers the modal boxes and file dialogs in turn and does what a test asks when it is
''' due, from a timer that runs inside the form's own wait loops.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Protected Form As GARVEVEL_APP
    Protected ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>The text of each message box and form the user was shown, in order.</summary>
    Protected ReadOnly Shown As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Object)
    Private ReadOnly Due As New List(Of KeyValuePair(Of Func(Of Boolean), Action))
    Private WithEvents Clock As New Timer With {.Interval = 40}

    Protected Sub New()
        Directory.CreateDirectory(Folder)
        Directory.SetCurrentDirectory(Folder)
        Clock.Start()
    End Sub

    ''' <summary>Starts the program with the device attached to this memory file, or with no device.</summary>
    Protected Sub Start(Optional memory As String = Nothing)
        Environment.SetEnvironmentVariable("BREO_MN_MEMORY", memory)
        Form = New GARVEVEL_APP()
        Form.Show()
        Pump(300)
    End Sub

    ''' <summary>Writes a flight memory of these records, n;time;altitude;pressure;acceleration;fire1;fire2.</summary>
    Protected Function Memory(ParamArray records() As String) As String
        Dim file As String = Path.Combine(Folder, "memory.txt")
        IO.File.WriteAllLines(file, records)
        Return file
    End Function

    ''' <summary>Answers the coming modal boxes in order: a DialogResult, or a file name for a file dialog.</summary>
    Protected Sub Answer(ParamArray replies() As Object)
        For Each reply In replies
            Answers.Enqueue(reply)
        Next
    End Sub

    ''' <summary>Does the action once, from inside the form's wait loops, as soon as the condition holds.</summary>
    Protected Sub Once(condition As Func(Of Boolean), action As Action)
        Due.Add(New KeyValuePair(Of Func(Of Boolean), Action)(condition, action))
    End Sub

    Protected Function Find(Of T As Control)(name As String) As T
        Return DirectCast(Form.Controls.Find(name, True).Single(), T)
    End Function

    Protected Sub Click(name As String)
        CObj(Find(Of Control)(name)).PerformClick()
        Pump(100)
    End Sub

    ''' <summary>Clicks a check box as the user does, which toggles it through its CheckState.</summary>
    Protected Shared Sub Toggle(box As CheckBox)
        GetType(CheckBox).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {EventArgs.Empty})
    End Sub

    Protected Function LogLines() As String()
        Return Find(Of TextBox)("TextBox_INPUT").Lines.Where(Function(l) l <> "").ToArray()
    End Function

    Protected Shared Sub Pump(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do While Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each pair In Due.ToArray()
            If pair.Key.Invoke() Then
                Due.Remove(pair)
                pair.Value.Invoke()
            End If
        Next
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not box.Modal Then Continue For
            Dim message As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            If message IsNot Nothing Then
                Shown.Add(CStr(message.GetValue(box)))
                box.DialogResult = If(Answers.Count > 0, DirectCast(Answers.Dequeue(), DialogResult), DialogResult.OK)
            ElseIf TypeOf box Is Form_MSG Then
                Shown.Add(box.Name)
                CObj(box.Controls.Find("Button_OK", False).Single()).PerformClick()
            Else
                Dim controls As IEnumerable(Of Control) = All(box)
                controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = CStr(Answers.Dequeue())
                controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
            End If
        Next
    End Sub

    Private Shared Function All(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            open.Close()
        Next
        Pump(50)
        Directory.SetCurrentDirectory(Path.GetTempPath())
        Directory.Delete(Folder, True)
    End Sub

End Class
