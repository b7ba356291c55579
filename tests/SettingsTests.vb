''' <summary>The settings dialogs (saved, read again as after a restart, cancel), manual and version.</summary>
Public Class SettingsTests

    ''' <summary>
    ''' The settings file the program reads, in the folder Get_AppPath2 gives.
    ''' </summary>
    Private Shared ReadOnly strIni As String = Path.Combine(Get_AppPath2(), "ORCATaiinDoc.ini")

    ''' <summary>Runs a test on the settings file and puts the file and the settings back after it.</summary>
    Private Shared Sub With_Settings(ByVal test As Action(Of Byte()))
        ' In Finally, the original bytes are written back and Get_Sys reads them again. So a
        ' failing test leaves neither the file nor the loaded settings changed. The test gets the
        ' bytes to compare after a cancel.
        Dim bytOrg = File.ReadAllBytes(strIni)
        Try
            test(bytOrg)
        Finally
            File.WriteAllBytes(strIni, bytOrg)
            Get_Sys()
        End Try
    End Sub

    Private Shared Sub Open_Dialog(Of T As Form)(ByVal mnu As ToolStripMenuItem, ByVal answer As Action(Of T))
        ' The answer is registered before the click that opens the dialog.
        Dialogs.Answer(answer)
        mnu.PerformClick()
    End Sub

    Public Shared Sub Options_Save_Round_Trips_And_Cancel_Leaves_File()
        With_Settings(Sub(bytOrg)
                          Open_Dialog(Of frmOption)(Main_Form.mnuToolOption, Sub(f)
                                                                   f.txtUserName.Text = "取消病院"
                                                                   f.cmdCancel.PerformClick()
                                                               End Sub)
                          ' A cancelled edit must leave the file byte for byte as it was.
                          Check(bytOrg.SequenceEqual(File.ReadAllBytes(strIni)), "cancel changed the file")

                          Open_Dialog(Of frmOption)(Main_Form.mnuToolOption, Sub(f)
                                                                   f.txtUserName.Text = "テスト病院"
                                                                   f.txtUserTel.Text = "03-0000-0000"
                                                                   f.txtForderName.Text = Work
                                                                   f.cmdSave.PerformClick()
                                                               End Sub)
                          ' Clearing the loaded name before Get_Sys shows that the checked values
                          ' came from the file, not from what the dialog left in memory.
                          strUserName = ""
                          Get_Sys()
                          Equal("テスト病院|03-0000-0000|" & Work, strUserName & "|" & strUserTel & "|" & strSaveForderName)

                          Dim strShown As String = Nothing
                          ' Reopening the dialog must show the saved name.
                          Open_Dialog(Of frmOption)(Main_Form.mnuToolOption, Sub(f)
                                                                   strShown = f.txtUserName.Text
                                                                   f.cmdCancel.PerformClick()
                                                               End Sub)
                          Equal("テスト病院", strShown)
                      End Sub)
    End Sub

    Public Shared Sub ORCA_Settings_Are_Saved_And_Used_By_Next_Query()
        With_Settings(Sub(bytOrg)
                          Open_Dialog(Of frmORCA)(Main_Form.mnuToolORCA, Sub(f)
                                                                 f.txtDBName.Text = "nodb"
                                                                 f.cmdSave.PerformClick()
                                                             End Sub)
                          Check(File.ReadAllLines(strIni).Contains("ORCADBName=nodb"), "not saved")
                          ' The next lookup uses the saved name: its first message names nodb, and
                          ' the patient is not found.
                          Search_Patient("12345")
                          Check(Dialogs.Messages.First.Contains("nodb"), "the next query did not use the new setting")
                          Equal("患者未登録です。", Dialogs.Messages.Last)
                      End Sub)
        ' After With_Settings puts the file back, the same lookup finds the patient again, showing
        ' that the restore took effect.
        Search_Patient("12345")
        Equal("山田 太郎", Main_Form.lbName.Text)
    End Sub

    Public Shared Sub DB_Settings_Choose_Server_And_Cancel_Leaves_File()
        With_Settings(Sub(bytOrg)
                          Open_Dialog(Of frmDB)(Main_Form.mnuToolDB, Sub(f)
                                                               f.optServer.Checked = True
                                                               f.cmdCancel.PerformClick()
                                                           End Sub)
                          ' Choosing the server and then cancelling must also leave the file
                          ' unchanged.
                          Check(bytOrg.SequenceEqual(File.ReadAllBytes(strIni)), "cancel changed the file")

                          Open_Dialog(Of frmDB)(Main_Form.mnuToolDB, Sub(f)
                                                               f.optServer.Checked = True
                                                               f.txtDBName.Text = "taiindoc2"
                                                               f.cmdSave.PerformClick()
                                                           End Sub)
                          ' Reset to 0 so that the server choice read by Get_Sys can only come
                          ' from the file.
                          intDBType = 0
                          Get_Sys()
                          Equal("1|taiindoc2", intDBType & "|" & strSQLDBName)

                          Dim blnServer As Boolean
                          ' The saved choice must be shown when the dialog opens again.
                          Open_Dialog(Of frmDB)(Main_Form.mnuToolDB, Sub(f)
                                                               blnServer = f.optServer.Checked
                                                               f.cmdCancel.PerformClick()
                                                           End Sub)
                          Check(blnServer, "the saved choice is not shown")
                      End Sub)
    End Sub

    Public Shared Sub Manual_Opens_Its_Address_Through_Shell()
        ' The manual is opened through the shell with the address in strManualURL.
        Main_Form.mnuHelpManual.PerformClick()
        Equal(strManualURL, Shell_Opened())
    End Sub

    Public Shared Sub Version_Shows_Name_And_Version()
        ' The version message is the program name, a line break and the version.
        Main_Form.mnuHelpAbout.PerformClick()
        Equal("ORCA 退院証明書" & vbCrLf & "バージョン 1.0.0.0", Dialogs.Messages.Last)
    End Sub

End Class
