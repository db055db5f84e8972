''' <summary>
''' Runs frmFSD as the program does, on a UI thread of its own, and answers its modal prompts
''' (MsgBox and the folder dialog) from a timer, the way a user would click them.
''' </summary>
Public Class FormDriver
    Public ReadOnly IniFile As String = Path.Combine(Path.GetDirectoryName(GetType(frmFSD).Assembly.Location), "FSD.ini")
    ''' <summary>Button texts ("Yes", "No", "OK") or, for the folder dialog, the folder to choose.</summary>
    Public ReadOnly Answers As New Queue(Of String)
    ''' <summary>Captions of the prompts that were shown, in order.</summary>
    Public ReadOnly Prompts As New List(Of String)
    Public Form As frmFSD

    ''' <summary>Makes a simulator folder under a new temporary folder, with one aircraft folder a
    ''' name, each holding the aircraft.cfg text given, or none where it is Nothing.</summary>
    Public Shared Function MakeSim(simName As String, layout As String, ParamArray aircraft() As String) As String
        Dim sim As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), simName)
        For i = 0 To aircraft.Length - 1 Step 2
            Dim folder As String = Path.Combine(sim, layout, aircraft(i))
            Directory.CreateDirectory(folder)
            If aircraft(i + 1) IsNot Nothing Then File.WriteAllText(Path.Combine(folder, "aircraft.cfg"), aircraft(i + 1))
        Next
        Return sim
    End Function

    ''' <summary>Writes FSD.ini with top 40, left 30 and the folder, starts the form, waits for
    ''' its start-up listing unless the folder is "", runs the test's steps and closes the form.</summary>
    Public Sub Run(fsFolder As String, steps As Action)
        File.WriteAllLines(IniFile, {"40", "30", fsFolder})
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Dim answerer As New Windows.Forms.Timer With {.Interval = 100}
                                 Try
                                     Form = New frmFSD
                                     AddHandler answerer.Tick, AddressOf AnswerPrompt
                                     answerer.Start()
                                     Form.Show()
                                     Dim deadline As Date = Now.AddSeconds(If(fsFolder = "", 0, 10))
                                     Do Until Form.lblStatus.Text.StartsWith("Aircraft Folders") Or Now > deadline
                                         Application.DoEvents()
                                     Loop
                                     steps()
                                 Catch ex As Exception
                                     failure = ex
                                 Finally
                                     answerer.Dispose()
                                     Form.Close()
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub AnswerPrompt(sender As Object, e As EventArgs)
        For Each prompt As Form In Application.OpenForms
            If TypeOf prompt Is frmFSD OrElse Not prompt.Visible Then Continue For
            Prompts.Add(prompt.Text)
            Dim answer As String = If(Answers.Count > 0, Answers.Dequeue(), "Cancel")
            If answer.Contains(Path.DirectorySeparatorChar) Then
                Form.fbdFSFolder.SelectedPath = answer
                answer = "OK"
            End If
            For Each button As Button In FindButtons(prompt)
                If button.Text.Replace("&", "") = answer Then button.PerformClick() : Return
            Next
            Throw New InvalidOperationException("No button " & answer & " on " & prompt.Text)
        Next
    End Sub

    Private Shared Iterator Function FindButtons(parent As Control) As IEnumerable(Of Button)
        For Each child As Control In parent.Controls
            If TypeOf child Is Button Then Yield DirectCast(child, Button)
            For Each button In FindButtons(child)
                Yield button
            Next
        Next
    End Function

    ''' <summary>Raises a protected On... event method of a control, as a mouse would.</summary>
    Public Shared Sub Raise(target As Control, method As String, args As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    Public Sub SelectAircraft(name As String)
        Form.lstACFolders.SelectedIndex = Form.lstACFolders.Items.IndexOf(name)
    End Sub
End Class
