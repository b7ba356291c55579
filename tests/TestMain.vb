''' <summary>
''' Runs every Public Shared Sub of the test classes on the real main window (the program's default
''' instance, shown as the start shows it) and prints "N passed, N failed". Modal dialogs are answered
''' by Dialogs, so no test leaves one waiting.
''' </summary>
Module TestMain

    Public Main_Form As frmMain
    Public Work As String = Path.Combine(Path.GetTempPath(), "orcataiindoc-tests")
    Public ShellLog As String = Path.Combine(Work, "shell.log")

    Function Main() As Integer
        Dim intPassed, intFailed As Integer

        ' A stand-in for xdg-open records what the program opens through the shell.
        If Directory.Exists(Work) Then Directory.Delete(Work, True)
        Directory.CreateDirectory(Work)
        File.WriteAllText(Path.Combine(Work, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & ShellLog & "'" & vbLf)
        Environment.SetEnvironmentVariable("PATH", Work & ":" & Environment.GetEnvironmentVariable("PATH"))
        Process.Start("chmod", "+x " & Path.Combine(Work, "xdg-open")).WaitForExit()
        File.Delete(Path.Combine(Get_AppPath2(), "ORCATaiinDoc.sdf"))

        Dialogs.Start()
        Main_Form = Global.ORCA_TaiinDoc.My.MyProject.Forms.frmMain
        Main_Form.Show()
        Application.DoEvents()

        For Each t In {GetType(MainFormTests), GetType(PrintTests), GetType(SearchTests), GetType(SettingsTests), GetType(RuleTests), GetType(ExitTests)}
            For Each m In t.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.DeclaredOnly)
                Dialogs.Messages.Clear()
                Try
                    m.Invoke(Nothing, Nothing)
                    Application.DoEvents()
                    Console.WriteLine("PASS " & t.Name & "." & m.Name)
                    intPassed += 1
                Catch ex As Reflection.TargetInvocationException
                    Console.WriteLine("FAIL " & t.Name & "." & m.Name & ": " & ex.InnerException.ToString)
                    intFailed += 1
                End Try
            Next
        Next

        Console.WriteLine(intPassed & " passed, " & intFailed & " failed")
        Return If(intFailed = 0, 0, 1)
    End Function

    Public Sub Equal(ByVal expected As Object, ByVal actual As Object)
        If Not Object.Equals(expected, actual) Then
            Throw New Exception("expected <" & Convert.ToString(expected) & "> but was <" & Convert.ToString(actual) & ">")
        End If
    End Sub

    Public Sub Check(ByVal condition As Boolean, ByVal what As String)
        If Not condition Then Throw New Exception(what)
    End Sub

    ''' <summary>Searches a patient by number as the user does.</summary>
    Public Sub Search_Patient(ByVal strCode As String)
        Main_Form.txtSCode.Text = strCode
        Main_Form.cmdSearch.PerformClick()
    End Sub

    ''' <summary>Clicks a cell of a grid as the user does.</summary>
    Public Sub Click_Cell(ByVal dgv As DataGridView, ByVal intRow As Integer)
        dgv.CurrentCell = dgv.Rows(intRow).Cells(0)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dgv, {New DataGridViewCellEventArgs(0, intRow)})
    End Sub

    Public Function Column(ByVal dgv As DataGridView, ByVal intCol As Integer) As String()
        Return dgv.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells(intCol).Value)).ToArray
    End Function

    ''' <summary>Waits until the shell stand-in has been called and returns what it was given.</summary>
    Public Function Shell_Opened() As String
        For i = 1 To 100
            If File.Exists(ShellLog) Then
                Dim strLines = File.ReadAllLines(ShellLog)
                If strLines.Length > 0 Then
                    File.Delete(ShellLog)
                    Return strLines.Last
                End If
            End If
            Threading.Thread.Sleep(50)
        Next
        Return ""
    End Function

End Module

''' <summary>
''' Answers the modal dialogs that the program opens: each queued answer gets the next dialog of its
''' type; any other dialog is recorded in Messages and closed with OK. An answer that fails closes its
''' dialog, so no test leaves one waiting.
''' </summary>
Module Dialogs

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly handled As New HashSet(Of Form)
    Private tmr As Timer

    Public Sub Start()
        tmr = New Timer With {.Interval = 50}
        AddHandler tmr.Tick, AddressOf Tick
        tmr.Start()
    End Sub

    Public Sub Answer(Of T As Form)(ByVal a As Action(Of T))
        answers.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) a(CType(f, T))))
    End Sub

    Public Function Message_Text(ByVal frm As Form) As String
        Dim fld = frm.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Return If(fld Is Nothing, frm.Text, CStr(fld.GetValue(frm)))
    End Function

    ''' <summary>Types a file name into the save dialog and presses its save button.</summary>
    Public Sub Save_As(ByVal frm As Form, ByVal strFile As String)
        Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim dlg = frm.GetType.GetField("owner", flags).GetValue(frm)
        CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dlg), ComboBox).Text = strFile
        CType(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dlg), Button).PerformClick()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim frm = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
        If frm Is Nothing Then Return
        handled.Add(frm)

        If answers.Count > 0 AndAlso answers.Peek.Key.IsInstanceOfType(frm) Then
            Dim act = answers.Dequeue().Value
            frm.BeginInvoke(New MethodInvoker(Sub()
                                                  Try
                                                      act(frm)
                                                  Catch ex As Exception
                                                      Messages.Add("answer failed: " & ex.Message)
                                                      frm.Close()
                                                  End Try
                                              End Sub))
        Else
            Messages.Add(Message_Text(frm))
            frm.DialogResult = DialogResult.OK
        End If
    End Sub

End Module
