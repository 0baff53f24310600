' Joins the local machine to a domain and places it in a chosen organizational unit, or renames
' it, by calling WMI methods on Win32_ComputerSystem, with an optional forced reboot afterward. On
' load, the form fills the OU list from OUSettings.ini and the domain box from Domain.ini, both
' read from the working directory, and shows the current machine name. The join handler reads
' those controls, so they must be filled in before it runs. Nonzero WMI return codes are turned
' into status text, and exceptions are shown in message boxes.
Imports System.Management
Imports System.IO

Public Class Form1

    Private Sub btn_JoinDomain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_JoinDomain.Click
        Try
            ' Clear status before execution
            lblStatus.Text = ""
            ' Pumping messages here lets the cleared label repaint before the WMI call blocks the
            ' UI thread.
            Application.DoEvents()

            ' Holds the five JoinDomainOrWorkgroup arguments in order: domain name, password, user
            ' name, OU and join options.
            Dim WorkGroupDomainJoinArgs(4) As String
            Dim PCNameChangeArgs(2) As String
            Dim objWMIms As ManagementClass = New ManagementClass("Win32_ComputerSystem")
            ' There is normally one Win32_ComputerSystem instance, so the loop body runs once per
            ' click.
            Dim objWMIColl As ManagementObjectCollection = objWMIms.GetInstances()

            Dim objManagementObject As ManagementObject
            For Each objManagementObject In objWMIColl
                Dim ReturnStatus As UInt32
                WorkGroupDomainJoinArgs(0) = input_domain.text
                WorkGroupDomainJoinArgs(1) = input_pass.Text
                WorkGroupDomainJoinArgs(2) = input_Username.Text
                'Use input text if it's available, 
                'otherwise, use what's selected in the combobox
                If input_AltOU.Text <> "" Then
                    WorkGroupDomainJoinArgs(3) = input_AltOU.Text
                Else
                    ' If the alternate box is empty and no OU is selected, SelectedItem is Nothing
                    ' and ToString throws, which the outer Catch shows in a message box.
                    WorkGroupDomainJoinArgs(3) = cmb_OUs.SelectedItem.ToString
                End If
                ' Stored in the string array as "3". WMI converts it to the join options bit
                ' field, where 1 joins a domain and 2 creates the computer account, so the account
                ' is created in the given OU.
                WorkGroupDomainJoinArgs(4) = 3
                ' The returned value is a Win32 error code, and zero means the join succeeded.
                ReturnStatus = objManagementObject.InvokeMethod("JoinDomainOrWorkgroup", WorkGroupDomainJoinArgs)
                ' The code is compared as a string, so each case label is the decimal form of the
                ' code.
                Select Case Convert.ToString(ReturnStatus)
                    Case "0"
                        MsgBox("Welcome to the domain")
                        Me.Close()
                        If check_Reboot.Checked = True Then
                            Dim objWMIService, objItem
                            Dim Shutdown As Single
                            ' The moniker asks for impersonation with the Shutdown privilege
                            ' enabled, which Win32Shutdown needs.
                            objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
                            For Each objItem In objWMIService.InstancesOf("Win32_OperatingSystem")
                                ' Flag 6 combines reboot (2) and force (4), so open applications
                                ' are closed without prompting, and the second argument is ignored
                                ' for these flags.
                                Shutdown = objItem.Win32Shutdown(6, 0)
                                If Shutdown <> 0 Then
                                    MsgBox("Error occurred!!! Abort Abort!!!")
                                End If
                            Next
                        End If
                    Case Else
                        ' This generic text stays only when the code is not in the list below. A
                        ' listed code, such as 1326, replaces it with a readable reason.
                        lblStatus.Text = Convert.ToString(ReturnStatus) & " Error occurred while joining the domain"
                        Dim strError As String
                        strError = ""
                        Select Case Convert.ToString(ReturnStatus)
                            Case "1326"
                                strError = "Bad Credentials or Account Locked Out."
                            Case "5"
                                strError = "Access Denied."
                            Case "1311"
                                strError = "No Domain Controller Found."
                            Case "2691"
                                strError = "This machine is already a Domain Member."
                            Case "8557"
                                strError = "User exceeded Join to Domain Quota. Please wait a few minutes."
                            Case "2224"
                                strError = "The specified user already exists."
                            Case "1355"
                                strError = "Failure to find or connect to a domain controller."
                        End Select
                        If strError <> "" Then
                            lblStatus.Text = strError
                        End If
                End Select
            Next

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub 'JoinWorkgroupDomain Method


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Read OU ini file and load into combobox/list
        Dim OUsettingsativefile As String = "OUSettings.ini"
        Try
            ' Each line becomes one combobox entry, passed unchanged as the OU argument when
            ' selected.
            Dim objReader() As String = File.ReadAllLines(OUsettingsativefile)
            For Each strLine As String In objReader
                cmb_OUs.Items.Add(strLine)
            Next
        Catch ex As Exception 'No OU ini file exists
            ' A missing or unreadable file leaves the list empty, so a join then needs the OU
            ' typed into the alternate box.
            MsgBox("Unable to read OU settings file.")
        End Try
        
        
        ' Get current PC name
        Try
            input_CurrentPCName.Text = System.Environment.MachineName.ToString
            ' Shows the length of the current name, for example "DESKTOP01" gives 9.
            label_CharCount.Text = input_CurrentPCName.Text.Length.ToString
        Catch ex As Exception
            'Shhhhhh!!!! Quiet down in the library there!
        End Try

        ' Get Default Domain to Join
        Dim DomainsettingsIniFile As String = "Domain.ini"
        Try
            Dim objReader() As String = File.ReadAllLines(DomainsettingsIniFile)
            For Each strLine As String In objReader
                ' Each line overwrites the box, so the last line of Domain.ini wins. An empty file
                ' leaves the box as it was.
                input_domain.Text = strLine
            Next
        Catch ex As Exception 'No Domain ini file exists
            MsgBox("Unable to read Domain settings file.")
        End Try
    End Sub

    Private Sub btn_computerName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_computerName.Click
        'Change ComputerName
        Try
            Dim managementPath As ManagementPath = New ManagementPath()
            ' The DNS host name serves as both the WMI server and the key value of the instance
            ' path.
            managementPath.Server = System.Net.Dns.GetHostName()
            managementPath.NamespacePath = "root\CIMV2"
            ' Builds a key path such as Win32_Computersystem.Name='PC01' in the root\CIMV2
            ' namespace.
            managementPath.RelativePath = "Win32_Computersystem.Name='" + managementPath.Server + "'"
            Dim managementObject As ManagementObject = New ManagementObject(managementPath)
            Dim args(0) As Object
            args(0) = input_computername.Text
            ' Only the new name is passed, so no alternate password or user name reaches Rename. A
            ' nonzero result is shown and the reboot is skipped.
            Dim ReturnStatus As UInt32 = managementObject.InvokeMethod("Rename", args)
            If ReturnStatus <> 0 Then
                MsgBox(Convert.ToString(ReturnStatus) & " Error occurred while changing the computer name")
                Exit Sub
            End If
            ' The new name takes effect only after a restart.
            MsgBox("Computer Name Changed, Reboot Required.")

            '' Restart Computer After Change
            If check_RebootPCNameChange.Checked = True Then
                Dim objWMIService, objItem
                Dim Shutdown As Single
                ' Same forced reboot as after a successful domain join.
                objWMIService = GetObject("Winmgmts:{impersonationLevel=impersonate,(Debug,Shutdown)}")
                For Each objItem In objWMIService.InstancesOf("Win32_OperatingSystem")
                    Shutdown = objItem.Win32Shutdown(6, 0)
                    If Shutdown <> 0 Then
                        MsgBox("Error occurred!!! Abort Abort!!!")
                    End If
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' Help text is shown as written. It notes that the EXE must be kept with both INI files,
        ' the two files Form1_Load reads.
        MsgBox("This program was created to reduce the time to add machines to the domain, and move them to the correct OU. With this tool, you can do both at once and once the machine has been rebooted, you're good to go. Just run this program from a jumpdrive, cd or network share. Just ensure you have the EXE, and two INI files." & _
               vbNewLine & vbNewLine & _
               "Not using this program typically requires:" & _
               vbNewLine & _
               "Right-click on My Computer, Click Properties. Click on Computer Name tab. Click on Change. Select ""Member of""and choose domain. Enter domain name of which to join and press enter. You'll be prompted to enter your admin credentials and once you've done so and press enter, you'll momentarily be added to the domain. You would typically then reboot the machine (you must for the join to be completed)." & _
               vbNewLine & vbNewLine & _
               "The next step involves using Active Directory Users and Computers. You must move the computer from the Default ""Computers""OU into the correct OU for that machine/group, etc. Once that's completed, you'll need to run a GPupdate /force /boot on the machine so that it receives all applicable group policys and is then rebooted." & _
               vbNewLine & vbNewLine & _
               "See how many steps this removes!?!? =)")
    End Sub
End Class
