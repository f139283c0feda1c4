Imports System.Net
Imports System.IO
Imports System.Diagnostics
Imports System.Net.NetworkInformation
Imports System.Runtime.InteropServices

Public Class Form1
    Private isNetOn As Boolean = False  'status of the internet connection. False when Off, True when On
    Private isAldatraOn As Boolean = False  'status of Aldatra - ie Virtual Wi-Fi connection. False when Off, True when On
    Private isVwifiInstalled As Boolean = True 'check if VWifi miniport adapter is installed in the system
    Private myMsg 'declare a variable to show different messages to the user


    'modules and funtions used in the program
    'check if an application instace is open before by getting the process name 
    Private Sub CheckApp()
        Dim appProcess() As Process
        'get my application name from Application Info in the designer
        Dim processName As String = My.Application.Info.ProductName
        'get the array of processes with that name
        appProcess = Process.GetProcessesByName(processName)
        ' GetProcessesByName includes this process, so any count above 1 means another copy is
        ' already running.
        If appProcess.Length > 1 Then
            MsgBox("هناك نسخة أخرى من البرنامج تعمل حالياً.")
            'end all active processes of the program
            Application.Exit()
            Application.DoEvents()
            Application.Exit()
        End If
    End Sub

    'function to check availability of Internet connection
    Private Sub checkInternet()
        If InternetConnectionAvailable() = True Then
            isNetOn = True
        Else
            isNetOn = False
        End If
    End Sub

    'function to check if the Wi-Fi adapter is installed in the system or not
    Public Sub checkVWifiInstalled()
        ' The flag starts True, and only checkWireless sets it to False.
        If isVwifiInstalled = False Then
            MessageBox.Show("خطأ أثناء تنصيب برنامج Aldatra." & vbCrLf & _
                            "الرجاء إعادة تنصيب البرنامج مع التأكد من تنصيب جميع مكوناته.", _
                            "خطأ أثناء تشغيل البرنامج", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            'end all active processes of the program
            Application.Exit()
            Application.DoEvents()
            Application.Exit()
        End If
    End Sub

    'function to check wireless status and check if the Virtual Wifi (Aldatra) adapter is associated
    Private Sub checkWireless()
        'Get information about all network interfaces.   
        Dim adapters As NetworkInterface() = NetworkInterface.GetAllNetworkInterfaces()
        ' Only the first adapter with the exact description below decides the result. Adapters in
        ' states other than Up or Down are ignored. If none matches, isAldatraOn keeps its
        ' previous value and isVwifiInstalled becomes False.
        Dim adapter As NetworkInterface

        'Loop through the network interfaces.   
        For Each adapter In adapters
            'Check the operational status.
            If adapter.OperationalStatus = OperationalStatus.Up Then
                Select Case adapter.NetworkInterfaceType

                    'the interface is usually Wi-Fi (Wi-Fi = WLAN = Wireless) built in an external card
                    Case NetworkInterfaceType.Wireless80211
                        ' The match is on the exact adapter description string. A driver that
                        ' reports any other text is treated as not found.
                        If adapter.Description = "Microsoft Virtual WiFi Miniport Adapter" Then
                            isAldatraOn = True
                            Exit Sub
                        End If

                End Select
            End If

            If adapter.OperationalStatus = OperationalStatus.Down Then
                Select Case adapter.NetworkInterfaceType

                    'the interface is usually Wi-Fi built in an external card
                    Case NetworkInterfaceType.Wireless80211
                        If adapter.Description = "Microsoft Virtual WiFi Miniport Adapter" Then
                            isAldatraOn = False
                            Exit Sub
                        End If

                End Select
            End If

        Next

        'the virtual adapter was not found in the system
        isVwifiInstalled = False
    End Sub


    'functions to enable and disable the wi-fi card
    Private Sub enableWifi()
        Dim enableWiFiProcess As New Process
        ' Relative "bin\" paths resolve against the current working directory, not the folder of
        ' the executable.
        enableWiFiProcess.StartInfo.FileName = "bin\configure-allow.bat"
        enableWiFiProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Try
            enableWiFiProcess.Start()
            ' WaitForExit blocks the UI thread until the script ends, so the form does not repaint
            ' or respond meanwhile.
            enableWiFiProcess.WaitForExit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub disableWifi()
        Dim disableWiFiProcess As New Process
        disableWiFiProcess.StartInfo.FileName = "bin\configure-disallow.bat"
        disableWiFiProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Try
            disableWiFiProcess.Start()
            disableWiFiProcess.WaitForExit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    'start multi-event system
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Check for Previous app. instance
        CheckApp()
        'check if the wifi adapter is installed on the system
        checkVWifiInstalled()
        'enable Wi-Fi service before running the adapter
        enableWifi()

        'change the public name of the virtual connection
        changeWirelessConnectionName()

        'check the status of the networks and update the form
        updateNetworksStatus()


        'detect the working area of the screen
        ' The form is placed at the bottom-left of the working area. For example, a working height
        ' of 1040 and a borderless form height of 370 give y = 670.
        Dim primaryHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height

        'start the application with the bottom of the window is set to show in the taskbar
        Me.SetDesktopLocation(0, (primaryHeight - Me.Height))

        'set tooltips and title mixups
        ShowAlvitecToolStripMenuItem.Text = "إخفاء Aldatra"
        ToolTip1.SetToolTip(Me.minBtn, "تصغير النافذة إلى شريط المهام")
        ToolTip1.SetToolTip(Me.closeBtn, "إيقاف الشبكة والخروج من البرنامج")
        ToolTip1.SetToolTip(Me.wnameTxt, "اسم شبكتك اللاسلكية" & vbCrLf & _
                                         "حتى 32 حرفا")
        ToolTip1.SetToolTip(Me.passTxt, "كلمة المرور الواجب على الآخرين إدخالها للإنضمام إلى شبكتك اللاسلكية" & vbCrLf & _
                                        "(من 8 حتى 63 حساسة للأحرف)")
        ToolTip1.SetToolTip(Me.netViewBtn, "عرض اتصالات الشبكة في جهازك" & vbCrLf & _
        "يساعد على مشاركة اتصال الانترنت لديك")
        ToolTip1.SetToolTip(Me.statusLbl, "حالة شبكتك اللاسلكية")
        ToolTip1.SetToolTip(Me.startBtn, "الشبكة غير متصلة. اضغط لتشغيلها")
        ToolTip1.SetToolTip(Me.viewBtn, "عرض كلمة المرور")
        ToolTip1.SetToolTip(Me.aboutBtn, "عرض معلومات حول برنامج Aldatra")
        ToolTip1.SetToolTip(Me.PictureBox1, "Aldatra on " & Environment.MachineName.ToString())
        ToolTip1.SetToolTip(Me.manualBtn, "عرض التعليمات المفصلة الضرورية لإعداد شبكتك اللاسلكية")
        ToolTip1.SetToolTip(Me.refreshBtn, "تحديث حالة الاتصال لكل من الشبكة اللاسليكة واتصال الانترنت")
        ToolTip1.SetToolTip(Me.intStatusLbl, "حالة اتصال الانترنت ")


        'show saved net name and pass
        readNetName()
        ' The saved name and password are read last. If either file is missing, its default is
        ' written back so the file exists on the next start.
        readNetPass()



    End Sub


    'check events when closing the form
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'an exit call (Application.Exit) closes the form and ends the program
        If e.CloseReason = CloseReason.ApplicationExitCall Then Exit Sub
        'hide app from the taskbar when it is closed instead of the default behaviour
        e.Cancel = True
        ' Any other close, including Me.Close from minBtn and the tray menu, is cancelled and only
        ' hides the form to the tray. The network stays up.
        Me.WindowState = FormWindowState.Minimized
        Me.ShowInTaskbar = False
        ShowAlvitecToolStripMenuItem.Text = "إظهار Aldatra"

    End Sub


    'check the style change events
    Private Sub Form1_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.StyleChanged
        If Me.WindowState = FormWindowState.Minimized Then
            ' Minimizing also hides the window from the taskbar and refreshes both status labels,
            ' the same as a close.
            Me.ShowInTaskbar = False
            ShowAlvitecToolStripMenuItem.Text = "إظهار Aldatra"

            'check for the status of the networks
            updateNetworksStatus()
        End If

    End Sub

    'form controls actions

    'do the shutdown process
    Private Sub closeBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeBtn.Click

        ' The label text is used as the state here. It must match the string updateNetworksStatus
        ' writes, or the confirmation is skipped.
        If statusLbl.Text = "متصل" Then
            myMsg = MsgBox("جميع الاتصالات إلى شبكتك ستتوقف عن العمل، هل تريد المتابعة؟", MsgBoxStyle.YesNo, "Aldatra")
            If myMsg = vbNo Then Exit Sub
        End If

        'use batch file to close the network
        Dim stopProcess As New Process
        stopProcess.StartInfo.FileName = "bin\stop.bat"
        stopProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Try
            stopProcess.Start()
            stopProcess.WaitForExit()
            stopProcess.Dispose()

            'update the new status 
            updateNetworksStatus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' This runs whether or not stop.bat could be started, and it reverses the enableWifi call
        ' made in Form1_Load.
        disableWifi()

        'end all active processes of the program
        Application.Exit()
        Application.Exit()

    End Sub

    'minimize the form
    Private Sub minBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minBtn.Click
        Me.Close()
    End Sub

    'handles the reopen of the appliaction from the system tray
    Private Sub ShowAlvitecToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowAlvitecToolStripMenuItem.Click

        ' The menu item's text is the shown/hidden state. It must match the strings set in
        ' Form1_Load, Form1_FormClosing and Form1_StyleChanged.
        If ShowAlvitecToolStripMenuItem.Text = "إظهار Aldatra" Then
            'reopen the form
            Me.WindowState = FormWindowState.Normal
            Me.ShowInTaskbar = True
            ShowAlvitecToolStripMenuItem.Text = "إخفاء Aldatra"

            'check for the status of the network
            updateNetworksStatus()
        Else
            Me.Close()
        End If

    End Sub
    
    'handles the exit event from the system tray context menu
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Exiting from the tray uses the same path as closeBtn, including the confirmation and the
        ' stop and disallow scripts.
        closeBtn_Click(sender, e)

    End Sub

    'check the input of the network name textbox
    Private Sub wnameTxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles wnameTxt.KeyPress
        Dim charCode As Integer
        charCode = Asc(e.KeyChar)
        ' Only backspace (8), A–Z (65–90), 0–9 (48–57) and a–z (97–122) are accepted. Spaces,
        ' punctuation and Arabic letters are swallowed. This covers typing only, not pasted text.
        Select Case charCode
            Case 8
                Exit Sub
            Case 65 To 90
                Exit Sub
            Case 48 To 57
                Exit Sub
            Case 97 To 122
                Exit Sub
            Case Else
                charCode = 0
                e.Handled = True
        End Select

    End Sub

    'check the input of the password textbox
    Private Sub passTxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles passTxt.KeyPress
        Dim charCode As Integer = Asc(e.KeyChar)
        ' Same character rule as the network name.
        Select Case charCode
            Case 8
                Exit Sub
            Case 65 To 90
                Exit Sub
            Case 48 To 57
                Exit Sub
            Case 97 To 122
                Exit Sub
            Case Else
                charCode = 0
                e.Handled = True
        End Select

    End Sub

    'do the start/Stop operations
    Private Sub startBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles startBtn.Click
        'pasted text may hold other characters than typing lets through: keep what the scripts get
        wnameTxt.Text = System.Text.RegularExpressions.Regex.Replace(wnameTxt.Text, "[^A-Za-z0-9]", "")
        passTxt.Text = System.Text.RegularExpressions.Regex.Replace(passTxt.Text, "[^A-Za-z0-9]", "")
        'check password and network name length, then proceed if OK

        If checkLength() = False Then
            ' When either length is out of range, nothing is saved or sent to the scripts.
            Exit Sub
        End If

       

        'then save the networkname and password so it could be accessed by other subroutines
        writeNetName()
        ' The name and password are saved and pushed to the configuration on both start and stop.
        writeNetPass()

        'write the settings to the configuration file
        writeSettingsToConfig()

        'check for the content of the button to determine which operation to do
        If startBtn.Text = "تشغيل الشبكة" Then

            'code to start the network, then change the button and status 
            startBtn.Enabled = False
            'change the tooltip of the startbutton
            ToolTip1.SetToolTip(Me.startBtn, "جاري الاتصال. الرجاء الانتظار...")

            'start the bat file to start and configure the virtual wifi
            Dim runProcess As New Process
            runProcess.StartInfo.FileName = "bin\start.bat"
            runProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Try
                ' The label is set before the script starts. Because WaitForExit then blocks, the
                ' new text may not be drawn until the script returns.
                statusLbl.Text = "جاري الاتصال"
                statusLbl.ForeColor = Color.OrangeRed
                runProcess.Start()
                runProcess.WaitForExit()
                runProcess.Dispose()
                updateNetworksStatus()
                startBtn.Enabled = True
                ' updateNetworksStatus has just rewritten the button text. If it still offers
                ' "start", the virtual adapter was not seen as Up after start.bat finished, so the
                ' start is treated as failed.
                If startBtn.Text = "تشغيل الشبكة" Then
                    MessageBox.Show("حدث خطأ أثناء تشغيل الشبكة" & vbCrLf & _
                                    "الرجاء التأكد من تثبيت Microsfot Virtual Wi-Fi " & vbCrLf & _
                                    "وتحديث التعريف الخاص ببطاقة الشبكة اللاسلكية من موقع المصنع", _
                                    "خطأ", _
                                    MessageBoxButtons.OK, _
                                    MessageBoxIcon.Error)
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                updateNetworksStatus()
                startBtn.Enabled = True

            End Try

        ElseIf startBtn.Text = "إيقاف الشبكة" Then
            'code to stop the network, then change the button and status 
            startBtn.Enabled = False
            'change the tooltip of the startbutton
            ToolTip1.SetToolTip(Me.startBtn, "جاري قطع الاتصال. الرجاء الانتظار...")

            'start the bat file to stop the virtual wifi
            Dim runProcess As New Process
            runProcess.StartInfo.FileName = "bin\stop.bat"
            runProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Try
                statusLbl.Text = "جاري قطع الاتصال"
                statusLbl.ForeColor = Color.OrangeRed
                runProcess.Start()
                runProcess.WaitForExit()
                runProcess.Dispose()
                updateNetworksStatus()
                startBtn.Enabled = True

            Catch ex As Exception
                MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                updateNetworksStatus()
                startBtn.Enabled = True

            End Try

        End If
    End Sub


    'automate the network connection sharing option
    Private Sub netViewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles netViewBtn.Click
        Dim strdisplay As String = "ncpa.cpl"
        ' ncpa.cpl opens the Network Connections panel, where the internet connection can be
        ' shared with the virtual adapter.
        System.Diagnostics.Process.Start(strdisplay)
    End Sub

    'handle the support link
    Private Sub supportLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles supportLink.LinkClicked
        Dim strdisplay As String = "http://www.hotspot-support.example/support.php"
        System.Diagnostics.Process.Start(strdisplay)
    End Sub

    'handle the about button
    Private Sub aboutBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutBtn.Click
        AboutBox1.ShowDialog()
    End Sub

    'get the saved network name
    Private Sub readNetName()
        Try
            ' Only the first line is read. An empty file leaves the text box empty, which
            ' checkLength later rejects.
            Dim saveFile As New StreamReader("bin\wname.txt")
            wnameTxt.Text = saveFile.ReadLine()
            saveFile.Close()

        Catch ex As Exception
            ' Any read failure, such as a missing file, falls back to this default.
            wnameTxt.Text = "Aldatra"
            writeNetName()
        End Try

    End Sub

    'get the saved password
    Private Sub readNetPass()
        Try
            Dim saveFile As New StreamReader("bin\wpass.txt")
            passTxt.Text = saveFile.ReadLine()
            saveFile.Close()

        Catch ex As Exception
            ' The default is exactly 8 characters, the minimum checkLength accepts.
            passTxt.Text = "12345678"
            writeNetPass()
        End Try

    End Sub


    'save the networkname to textfile in hard disk
    Private Sub writeNetName()
        Try
            ' StreamWriter replaces the file's contents. The text is written without a newline so
            ' ReadLine returns it whole.
            Dim saveFile As New StreamWriter("bin\wname.txt")
            saveFile.Write(wnameTxt.Text)
            saveFile.Close()

        Catch ex As Exception
            MsgBox("خطأ أثناء محاولة حفظ معلومات الشبكة على الحاسوب")

        End Try
    End Sub

    'save the password to file
    Private Sub writeNetPass()
        Try
            Dim saveFile As New StreamWriter("bin\wpass.txt")
            saveFile.Write(passTxt.Text)
            saveFile.Close()

        Catch ex As Exception
            MsgBox("خطأ أثناء محاولة حفظ معلومات الشبكة على الحاسوب")

        End Try
    End Sub

    'save the setting to the configuration file
    Private Sub writeSettingsToConfig()
        'save the setting file to the config text file
        Dim settingProc As New Process
        ' Both scripts receive only A–Z, a–z and 0–9. Every other character is removed first, so
        ' "ab c-12" becomes "abc12". The argument therefore carries no spaces or quotes that would
        ' split it on the batch command line.
        Dim sArgs As String

        'set the file to be run
        settingProc.StartInfo.FileName = "bin\configure-pass.bat"

        'save the passed password as a variable, letters and digits only
        sArgs = System.Text.RegularExpressions.Regex.Replace(passTxt.Text, "[^A-Za-z0-9]", "")
        'pass the password to the batch file
        settingProc.StartInfo.Arguments = sArgs

        settingProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Try
            settingProc.Start()
            settingProc.WaitForExit()

        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        'set the file to be run
        settingProc.StartInfo.FileName = "bin\configure-name.bat"

        'save the passed networkname as a variable, letters and digits only
        sArgs = System.Text.RegularExpressions.Regex.Replace(wnameTxt.Text, "[^A-Za-z0-9]", "")
        'pass the network name to the batch file
        settingProc.StartInfo.Arguments = sArgs

        ' The same Process object is reused. Each Start launches a fresh process with the new file
        ' name and arguments, and the password script always runs before the name script.
        settingProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
        Try
            settingProc.Start()
            settingProc.WaitForExit()
            settingProc.Dispose()

        Catch ex As Exception
            MessageBox.Show(ex.Message, " Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    'view the password
    Private Sub viewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles viewBtn.Click
        If viewBtn.Text = "عرض" Then
            ' The button text doubles as the show/hide state, so both branches must keep it in
            ' step with PasswordChar.
            passTxt.PasswordChar = ""
            viewBtn.Text = "إخفاء"
            ToolTip1.SetToolTip(Me.viewBtn, "إخفاء كلمة المرور")
        Else
            viewBtn.Text = "عرض"
            passTxt.PasswordChar = "*"
            ToolTip1.SetToolTip(Me.viewBtn, "عرض كلمة المرور")
        End If

    End Sub


    'support link to the tray icon
    Private Sub SupportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        Dim strdisplay As String = "http://www.hotspot-support.example/support.php"
        System.Diagnostics.Process.Start(strdisplay)
    End Sub

    'about box 
    Private Sub AboutAlvitecToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutAlvitecToolStripMenuItem.Click
        AboutBox1.ShowDialog(Me)
    End Sub

    'show the user manual
    Private Sub manualBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles manualBtn.Click
        Dialog1.Show(Me)
    End Sub

    'manual
    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        Dialog1.Show(Me)
    End Sub

    'change the name of the wireless virtual connection
    Private Sub changeWirelessConnectionName()
        ' Any failure below, such as no shell object or no matching item, is ignored and leaves
        ' the connection name unchanged.
        On Error Resume Next ' used to avoid native error handling if error happens when shell object is used

        Dim Shell As Object, Dir As Object, WifiConnect As Object

        Shell = CreateObject("Shell.Application")
        Dir = Shell.Namespace(49)

        For Each WifiConnect In Dir.Items
            ' Only the first item with exactly this name is renamed. If the connection already has
            ' another name, nothing changes.
            If WifiConnect.Name = "Wireless Network Connection 2" Then
                WifiConnect.Name = "Aldatra Connection"
                Exit For
            End If
        Next

    End Sub


    'check the length of the password and netname to be within the limit
    Public Function checkLength() As Boolean

        'check the length of the network name (32) and password (63)
        Dim wnamelength As Integer = wnameTxt.Text.Length
        ' The limits are name 1–32 and password 8–63. These match the SSID length limit and the
        ' WPA passphrase length range, and the text boxes' MaxLength values of 32 and 63.
        Dim wpasslength As Integer = passTxt.Text.Length

        'check the network name length
        If wnamelength < 1 Or wnamelength > 32 Then
            MessageBox.Show("لا يمكن تشغيل /إيقاف الشبكة" & vbCrLf & _
                          "اسم الشبكة يجب ألا يكون فارغاً ويصل عدد حروفه حتى 32", _
                          "خطأ في اسم الشبكة", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Error)
            wnameTxt.Focus()
            Return False

        End If

        'check the password length
        If wpasslength < 8 Or wpasslength > 63 Then
            MessageBox.Show("لا يمكن تشغيل /إيقاف الشبكة" & vbCrLf & _
                          "كلمة المرور يجب أن تكون حروفاً وأرقاماً من 8 حتى 63 حرف", _
                          "خطأ في كلمة المرور", _
                          MessageBoxButtons.OK, _
                          MessageBoxIcon.Error)
            passTxt.Focus()
            Return False

        End If

        'if all paramters are valid, return true for the start-stop control
        Return True

    End Function

    'do the refresh
    Private Sub refreshBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshBtn.Click
        updateNetworksStatus()
    End Sub

    'check the status of the internet connection and shared network connection
    Private Sub updateNetworksStatus()
        'check for the status of the networks
        checkInternet()
        checkWireless()


        'change the Internet Status based on available internet
        If isNetOn = True Then
            intStatusLbl.ForeColor = Color.Green
            intStatusLbl.Text = "متصل"

        Else
            intStatusLbl.ForeColor = Color.OrangeRed
            intStatusLbl.Text = "غير متصل"

        End If

        'change the Aldatra status depending on the network connection type Virtual Wifi

        If isAldatraOn = True Then
            statusLbl.ForeColor = Color.Green
            statusLbl.Text = "متصل"
            ' startBtn.Text is the only record of the start/stop state. startBtn_Click and its
            ' failure check compare against these exact strings, so any change to them must be
            ' made in both places.
            startBtn.Text = "إيقاف الشبكة"

            'change the tooltip of the startbutton
            ToolTip1.SetToolTip(Me.startBtn, "الشبكة متصلة. اضغط لقطع الاتصال..")
        Else
            statusLbl.ForeColor = Color.SteelBlue
            statusLbl.Text = "غير متصل"
            startBtn.Text = "تشغيل الشبكة"

            'change the tooltip of the startbutton
            ToolTip1.SetToolTip(Me.startBtn, "الشبكة غير متصلة. اضغط للاتصال..")
        End If


    End Sub


    'check if internet connection is available with .net
    Public Function IsConnectionAvailable() As Boolean


        ' GetResponse throws for error HTTP status codes as well as for no connection, so any such
        ' response also returns False.
        Dim objUrl As New System.Uri("http://www.microsoft.com/")
        ' Setup WebRequest
        Dim objWebReq As System.Net.WebRequest
        objWebReq = System.Net.WebRequest.Create(objUrl)
        Dim objResp As System.Net.WebResponse
        Try
            ' Get Response 
            objResp = objWebReq.GetResponse
            ' Close response
            objResp.Close()
            objWebReq = Nothing
            Return True
        Catch ex As Exception
            ' Close response
            If objResp IsNot Nothing Then objResp.Close()
            objWebReq = Nothing
            Return False
        End Try

    End Function

    'check if internet connection is available with API
    'API DECLARATIONS
    Private Declare Function InternetCheckConnection Lib "wininet.dll" Alias "InternetCheckConnectionA" (ByVal lpszUrl As String, ByVal dwFlags As Integer, ByVal dwReserved As Integer) As Boolean

    Private Function InternetConnectionAvailable() As Boolean
        Dim sDomain As String

        sDomain = "http://www.google.com"

        ' The API result feeds isNetOn through checkInternet, and that drives the internet label
        ' only.
        InternetConnectionAvailable = InternetCheckConnection(sDomain, 1, 0)
    End Function
End Class
