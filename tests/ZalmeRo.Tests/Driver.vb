Imports System.Reflection

' The tests share one program and one stand-in radio, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: its main form is the default instance that Comm.vb talks
''' to, the radio is the SimpleUSB stand-in, and the dialogs the program opens are answered from
''' a Windows Forms timer, which keeps running inside their modal loops.
''' </summary>
Public Module Driver

    Public ReadOnly Property Main As frmMain
        Get
            Return Global.ZalmeRo.My.MyProject.Forms.frmMain
        End Get
    End Property

    ''' <summary>
    ''' Starts the program afresh on the stand-in radio with the given firmware and model byte and
    ''' waits until the form shows "Connected". The radio's EEPROM is the built-in image.
    ''' </summary>
    Public Sub Start(Optional ByVal Firmware As String = "32.41", Optional ByVal ModelByte As Byte = &H1, Optional ByVal Attached As Boolean = True)
        Global.ZalmeRo.My.MyProject.Forms.frmMain = Nothing
        SimpleUSB.SimpleUSB.Eeprom = Nothing
        SimpleUSB.SimpleUSB.Firmware = Firmware
        SimpleUSB.SimpleUSB.ModelByte = ModelByte
        SimpleUSB.SimpleUSB.NoRadio = Not Attached
        SimpleUSB.SimpleUSB.BootLoader = False
        Main.Show()
        If Attached Then Pump(Function() Main.Label1.Text = "Connected")
    End Sub

    ''' <summary>
    ''' Starts the program as Start does, then runs Radio > Read Radio, answering the "Message
    ''' Configuration" notice (standard models) with its first button.
    ''' </summary>
    Public Sub StartAndRead(Optional ByVal Firmware As String = "32.41", Optional ByVal ModelByte As Byte = &H1)
        Start(Firmware, ModelByte)
        Answer(Sub() Main.ReadRadioToolStripMenuItem.PerformClick())
    End Sub

    ''' <summary>Runs the message loop until the condition holds, or fails after the timeout.</summary>
    Public Sub Pump(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Integer = 20)
        Dim Until As Date = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Until Then Throw New TimeoutException("The program did not get there in time.")
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
    End Sub

    ''' <summary>
    ''' Runs a user's action and answers each dialog it opens with the next reply, in order: for a
    ''' message box the caption of the button to press, for a file dialog the path to enter, for
    ''' any other form the caption of its button to press, or an Action(Of Form) that works it. A
    ''' dialog without a reply, or with no button of that caption, gets its first button (a
    ''' message box) or is closed, so an unexpected one cannot stall a test. Returns each dialog as
    ''' "title: message".
    ''' </summary>
    Public Function Answer(ByVal UserAction As Action, ByVal ParamArray Replies() As Object) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Pending As New Queue(Of Object)(Replies)
        Dim Handled As New HashSet(Of Form)
        Dim Watch As New Timer With {.Interval = 50}
        AddHandler Watch.Tick, Sub()
                                   For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If Dialog Is Main OrElse Not Dialog.Visible OrElse Handled.Contains(Dialog) Then Continue For
                                       Handled.Add(Dialog)
                                       Dim Reply As Object = If(Pending.Count > 0, Pending.Dequeue(), Nothing)
                                       Seen.Add(Dialog.Text & ": " & MessageOf(Dialog))
                                       Work(Dialog, Reply)
                                   Next
                               End Sub
        Watch.Start()
        Try
            UserAction()
        Finally
            Watch.Stop()
            Watch.Dispose()
        End Try
        Return Seen
    End Function

    Private Function MessageOf(ByVal Dialog As Form) As String
        Dim Field As FieldInfo = Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If Field Is Nothing Then Return ""
        Return CStr(Field.GetValue(Dialog))
    End Function

    Private Sub Work(ByVal Dialog As Form, ByVal Reply As Object)
        If TypeOf Reply Is Action(Of Form) Then
            CType(Reply, Action(Of Form))(Dialog)
            Return
        End If
        Dim Owner As FieldInfo = Dialog.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        If Reply IsNot Nothing AndAlso Owner IsNot Nothing AndAlso TypeOf Owner.GetValue(Dialog) Is FileDialog Then
            Dim Files As FileDialog = CType(Owner.GetValue(Dialog), FileDialog)
            CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Files), ComboBox).Text = CStr(Reply)
            Press(Dialog, If(TypeOf Files Is SaveFileDialog, "Save", "Open"))
        ElseIf Reply Is Nothing OrElse Not Press(Dialog, CStr(Reply)) Then
            If Not Press(Dialog, Nothing) Then Dialog.Close()
        End If
    End Sub

    ''' <summary>Clicks the button with the caption (the first button for Nothing) anywhere in the form.</summary>
    Public Function Press(ByVal Where As Control, ByVal Caption As String) As Boolean
        For Each Child As Control In Where.Controls
            If TypeOf Child Is Button AndAlso (Caption Is Nothing OrElse Child.Text.Replace("&", "") = Caption) Then
                CType(Child, Button).PerformClick()
                Return True
            End If
            If Press(Child, Caption) Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Raises a control's event as Windows Forms does, through its protected On... method, which
    ''' may be declared on any type the control inherits from.
    ''' </summary>
    Public Sub Raise(ByVal Target As Control, ByVal Method As String, ByVal e As EventArgs)
        Target.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(Target, {e})
    End Sub

End Module
