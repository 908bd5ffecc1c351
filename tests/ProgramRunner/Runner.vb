''' <summary>
''' Test helper. Runs the program as its start command does (modStartUp.Main), in this process, and
''' writes what a person would see: each new line of the main form's status box, "LICENCE serial"
''' when the licence dialog shows, "MESSAGE caption" for each message box (which it closes) and
''' "ENDED" when the program's Main returns. Lines on its input click the main form's Open (tray),
''' Debug and Exit, or enter a licence key or cancel the licence dialog. A program whose Main hangs
''' under Mono ends with this process after a minute.
''' </summary>
Module Runner
    Private m_frmMain As ExcellaWedge.frmMain

    Sub Main()
        Dim thrProgram As New Thread(AddressOf ExcellaWedge.modStartUp.Main) With {.IsBackground = True}
        thrProgram.SetApartmentState(ApartmentState.STA)
        thrProgram.Start()
        Dim thrInput As New Thread(AddressOf ReadCommands) With {.IsBackground = True}
        thrInput.Start()

        Dim strShown As String = ""
        Dim lstReported As New List(Of Form)
        Dim dtLimit As Date = Now.AddSeconds(60)
        While thrProgram.IsAlive And Now < dtLimit
            Thread.Sleep(100)
            Try
                m_frmMain = If(Application.OpenForms.OfType(Of ExcellaWedge.frmMain).FirstOrDefault(), m_frmMain)
                If m_frmMain Is Nothing OrElse Not m_frmMain.IsHandleCreated Then Continue While
                Dim strStatus As String = CStr(m_frmMain.Invoke(Function() m_frmMain.txtStatus.Text))
                If strStatus.StartsWith(strShown) Then
                    Console.Write(strStatus.Substring(strShown.Length).Replace(vbCr, ""))
                End If
                strShown = strStatus
                For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).Except(lstReported).ToList()
                    Dim frmDialog As Form = frmOpen
                    If frmDialog.GetType().Name = "MessageBoxForm" Then
                        Console.WriteLine("MESSAGE " & frmDialog.Text)
                        frmDialog.BeginInvoke(New MethodInvoker(AddressOf frmDialog.Close))
                        lstReported.Add(frmDialog)
                    ElseIf TypeOf frmDialog Is ExcellaWedge.frmLicense AndAlso frmDialog.IsHandleCreated Then
                        Console.WriteLine("LICENCE " & CStr(frmDialog.Invoke(Function() DirectCast(frmDialog, ExcellaWedge.frmLicense).txtSerial.Text)))
                        lstReported.Add(frmDialog)
                    End If
                Next
            Catch ex As InvalidOperationException
            End Try
        End While
        ' Once the program's Main has returned, the process ends by itself, unless the program
        ' left a thread of its own running.
        If thrProgram.IsAlive Then
            Console.WriteLine("TIMEOUT")
            Environment.Exit(0)
        End If
        Console.WriteLine("ENDED")
    End Sub

    Private Sub ReadCommands()
        Dim strCommand As String = Console.ReadLine()
        While strCommand IsNot Nothing
            Try
                RunCommand(strCommand)
            Catch ex As Exception
                ' The form is between two window handles: try again.
                Thread.Sleep(100)
                Continue While
            End Try
            strCommand = Console.ReadLine()
        End While
    End Sub

    Private Sub RunCommand(ByVal strCommand As String)
        Dim strWord As String = strCommand.Split(" "c)(0)
        If strWord = "key" Or strWord = "cancel" Then
            For Each frmKey As ExcellaWedge.frmLicense In Application.OpenForms.OfType(Of ExcellaWedge.frmLicense).ToList()
                frmKey.BeginInvoke(Sub()
                                       If strWord = "cancel" Then
                                           frmKey.btnCancel.PerformClick()
                                       Else
                                           frmKey.txtKey.Text = strCommand.Substring(4)
                                           frmKey.btnOK.PerformClick()
                                       End If
                                   End Sub)
            Next
        Else
            m_frmMain.BeginInvoke(Sub()
                                      Select Case strWord
                                          Case "open"
                                              m_frmMain.mitTrayOpenApp.PerformClick()
                                          Case "debug"
                                              m_frmMain.chkDebug.Checked = True
                                          Case Else
                                              m_frmMain.mnuExit.PerformClick()
                                      End Select
                                      Console.WriteLine("VISIBLE " & m_frmMain.Visible)
                                  End Sub)
        End If
    End Sub
End Module
