' Runs a page-by-page wizard that walks through a fixed list of Windows services and system
' tweaks, showing one page per call to go_next. The shared counter step_wiz picks the branch that
' runs. Each branch loads that page's service_name, service_id and descriptions, restores the
' checkbox from a matching My.Settings flag, fills the labels and the risk box, and then advances
' the counter. The labels and window title show the counter after the increment, against the total
' step_wiz_n that set_step_total supplies on the first service page. The last two pages are
' matched against step_wiz_n rather than fixed numbers, and the final call shows the end panel.
Imports System.Net.NetworkInformation
Imports System.Math
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports System.Management
Imports Microsoft.VisualBasic.Strings


Partial Public Class uc_cfg_mod1
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Advances the wizard by one page per call, starting from step_wiz = 0, so callers invoke it
    ''' once for each forward move. The If chain is tested from top to bottom, so the fixed branches
    ''' 0 to 21 take precedence over the step_wiz_n - 1 and step_wiz_n tests whenever those values
    ''' overlap them. Because of On Error Resume Next, a statement that raises a runtime error is
    ''' skipped and the rest of the branch still runs, including the increment.
    ''' </summary>
    Sub go_next()
        'main leading sub 
        On Error Resume Next
        'step wiz n means nr of total steps
        'step wiz means number of actual step
        If step_wiz = 0 Then
            ' The first call resets the wizard. It sets service_name and service_id to the text
            ' "NULL", the same value used on pages that name no single service, then calls
            ' restart_wiz and set_text to rebuild the starting page.
            RichTextBox1.Size = New Size(203, 64)
            service_name = "NULL"
            service_id = "NULL"
            step_wiz += 1
            ' The total is written as a fixed 2 here because step_wiz_n is filled only by
            ' set_step_total, which runs in the next branch.
            Lab_step.Text = kstep & step_wiz & "/2"
            restart_wiz()
            set_text()
        ElseIf step_wiz = 1 Then
            ' Entering the first service page. Label2 is hidden, and the radio buttons, Lab_desc2,
            ' CheckBox1 and RichTextBox1 are set up here once. The later service branches only
            ' change texts and rely on this state being in place.
            Label2.Visible = False
            ' Sets the step total once, before the first service page is built.
            set_step_total()
            service_name = "Smart Card"
            service_id = "SCardSvr"
            ' Incrementing before the labels are written puts the page number one ahead of the
            ' branch. Entering with step_wiz = 1 leaves it at 2, so Lab_step reads kstep & "2/" &
            ' step_wiz_n, and the next call lands in the step_wiz = 2 branch.
            step_wiz += 1
            ' Each page restores its checkbox from its own setting (ch1 here, up to ch21 and
            ' ch_n_min_one on the later pages), so a choice made on an earlier pass is shown
            ' again.
            If My.Settings.ch1 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            Lab_desc2.TextAlign = ContentAlignment.MiddleLeft
            CheckBox1.Text = def
            service_description1 = "Manages access to smart cards read by this computer. If this service is stopped, this computer will be unable to read smart cards."
            service_description2 = "If you do not have a smart card system, you do not need this service. As smart cards have really never taken off, we doubt you need this."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            ' The title is the def prefix, then the service name, then a question mark. The
            ' checkbox shows the same prefix on its own.
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n

            ' The window title repeats the step counter after the application name, so it stays in
            ' step with Lab_step on every service page.
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            Call hide_radio_b()
            Lab_desc2.Visible = True
            CheckBox1.Visible = True
            RichTextBox1.Enabled = True
            RichTextBox1.Visible = True
            ' The risk box's text colour is reset to the normal control colour here, once, before
            ' the service pages fill it.
            RichTextBox1.ForeColor = System.Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ControlText)
            ' The risk box shows three lines. Each line is a caption from R1, R2 or R3 followed by
            ' one of the ratings low, medium or high, and each service page sets its own
            ' combination.
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 2 Then
            ' From here on, each service branch follows the pattern of step 1. It only swaps the
            ' name, the service id, the two descriptions, the setting flag and the three ratings.
            service_name = "TCP/IP NetBIOS Helper"
            service_id = "LmHosts"
            step_wiz += 1
            If My.Settings.ch2 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Enables support for NetBIOS over TCP/IP (NetBT) service and NetBIOS name resolution."
            service_description2 = "Unless you run NetBIOS on your system, you do not need this service."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 3 Then
            service_name = "Remote Registry"
            service_id = "RemoteRegistry"
            step_wiz += 1
            If My.Settings.ch3 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Enables remote users to modify registry settings on this computer. If this service is stopped, the registry can be modified only by users on this computer."
            service_description2 = "This service allows one to remotely edit the registry through a network connection. If you are editing your registry remotely, then you are too advanced for the information provided in this guide. The rest of us should have this off for security alone."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & high & vbNewLine & R2 & medium & vbNewLine & R3 & medium
        ElseIf step_wiz = 4 Then
            service_name = "Error Reporting Service"
            service_id = "ERSvc"
            step_wiz += 1
            If My.Settings.ch4 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Allows error reporting for services and applications running in non-standard environments."
            service_description2 = "A program crashes and Microsoft wants to know about it."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & low & vbNewLine & R2 & medium & vbNewLine & R3 & medium
        ElseIf step_wiz = 5 Then
            service_name = "Wireless Zero Configuration "
            service_id = "WZCSVC"
            step_wiz += 1
            If My.Settings.ch5 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Provides automatic configuration for the 802.11 adapters."
            service_description2 = "Unless you use wi-fi, you can safely stop this service. If you use wi-fi, this is actually a useful service."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 6 Then
            service_name = "ClipBook"
            service_id = "ClipSrv"
            step_wiz += 1
            If My.Settings.ch6 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Enables ClipBook Viewer to store information and share it with remote computers. If the service is stopped, ClipBook Viewer will not be able to share information with remote computers."
            service_description2 = "This service allows you to cut and paste across your private network. Most programs that actually allow you to do this have their own methods for it. Thus you do not need it."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & low & vbNewLine & R3 & low
        ElseIf step_wiz = 7 Then
            service_name = "Alerter"
            service_id = "Alerter"
            step_wiz += 1
            If My.Settings.ch7 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Notifies selected users and computers of administrative alerts. If the service is stopped, programs that use administrative alerts will not receive them."
            service_description2 = "It alerts users about security, access, and user session problems. Alert messages are sent from a server to a client computer, and the Windows Messenger service must be running on the client computer for the user to receive alert messages."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & high & vbNewLine & R2 & medium & vbNewLine & R3 & medium
        ElseIf step_wiz = 8 Then
            service_name = "Computer Browser"
            service_id = "Browser"
            step_wiz += 1
            If My.Settings.ch8 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Maintains an updated list of computers on the network and supplies this list to computers designated as browsers. If this service is stopped, this list will not be updated or maintained."
            service_description2 = " If you are on a LAN, keep it enabled. If not, stop it. It allows you to see the other computers on your network."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 9 Then
            service_name = "FastUser Switching Compatibility"
            service_id = "FastUserSwitchingCompatibility"
            step_wiz += 1
            If My.Settings.ch9 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Provides management for applications that require assistance in a multiple user environment."
            service_description2 = "If you keep multiple users/logins on your current computer, you should leave this enabled. If you always log-in the same way as the same person, you should disable this."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & low & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 10 Then
            service_name = "Messenger"
            service_id = "Messenger"
            step_wiz += 1
            If My.Settings.ch10 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Transmits net send and Alerter service messages between clients and servers. This service is not related to Windows Messenger. If this service is stopped, Alerter messages will not be transmitted."
            ' An empty second description blanks Lab_desc2 on this page; the label itself stays
            ' visible.
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & high & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 11 Then
            service_name = "NetMeeting Remote Desktop Sharing"
            service_id = "mnmsrvc"
            step_wiz += 1
            If My.Settings.ch11 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Enables an authorized user to access this computer remotely by using NetMeeting over a corporate intranet. If this service is stopped, remote desktop sharing will be unavailable."
            service_description2 = "If you do not use NetMeeting, you should stop this service."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low
        ElseIf step_wiz = 12 Then
            ' get_lang is called again for each test. For any value other than 0 or 1 neither
            ' branch runs, so service_name and service_description1 keep the previous page's text.
            If get_lang() = 0 Then
                service_name = "Optimize Internet Browser/s"
                service_description1 = "All internet browsers that are installed on this system will be optimized for an increased performance."
            ElseIf get_lang() = 1 Then
                service_name = "Optimizati Navigatoarele pentru internet"
                service_description1 = "Navigatoarele de internet instalate pe acest sistem vor fi optimizate pentru o performanta sporita."
            End If
            ' The text "NULL" as service_id, as on step 0 and on the steps 20 and 21 pages, shows
            ' that this page stands for no single service.
            service_id = "NULL"
            step_wiz += 1
            If My.Settings.ch12 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            ' This step is a tweak, not a service, so it uses the en prefix on the checkbox. The
            ' title carries no prefix at all.
            CheckBox1.Text = en
            ' Only one description is used on this page, so the second label is blanked.
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            ' The risk box is emptied on this tweak page. The next branch writes its own ratings
            ' again.
            RichTextBox1.Text = ""

        ElseIf step_wiz = 13 Then
            service_name = "Remote Desktop Help Session Manager"
            service_id = "RDSessMgr"
            step_wiz += 1
            If My.Settings.ch13 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Manages and controls Remote Assistance. If this service is stopped, Remote Assistance will be unavailable."
            service_description2 = "You should not have it enabled unless you use it."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low

        ElseIf step_wiz = 14 Then
            service_name = "Telnet Service"
            service_id = "TlntSvr"
            step_wiz += 1
            If My.Settings.ch14 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description1 = "Enables a remote user to log on to this computer and run programs, and supports various TCP/IP Telnet clients, including UNIX-based and Windows-based computers. If this service is stopped, remote user access to programs might be unavailable."
            service_description2 = "This allows you to use Telnet to log in to your system from a remote location. It is a security risk, so do not keep it enabled unless you use it."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & low

        ElseIf step_wiz = 15 Then
            service_name = "Print Spooler"
            service_id = "Spooler"
            step_wiz += 1
            If My.Settings.ch15 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            ' This branch does not set CheckBox1.Text, so the checkbox keeps the text left by the
            ' step 14 page.
            service_description1 = "Loads files to memory for later printing."
            service_description2 = "If you don't have a Printer, this service can be disabled."
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & low & vbNewLine & R2 & medium & vbNewLine & R3 & medium

        ElseIf step_wiz = 16 Then
            service_name = "System Restore"
            service_id = "srservice"
            step_wiz += 1
            If My.Settings.ch16 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            ' The pages for steps 16 to 18 use the toff prefix on both the checkbox and the title,
            ' in place of def.
            CheckBox1.Text = toff
            service_description1 = "System Restore is a service that allows for the rolling back of system files, registry keys, installed programs, etc., to a previous state in the event of system malfunction or failure."
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = toff + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & low & vbNewLine & R2 & high & vbNewLine & R3 & low

        ElseIf step_wiz = 17 Then
            service_name = "Help And Support"
            service_id = "helpsvc"
            step_wiz += 1
            If My.Settings.ch17 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = toff
            service_description1 = "Enables Help and Support Center to run on this computer. If this service is stopped, Help and Support Center will be unavailable. If this service is disabled, any services that explicitly depend on it will fail to start."
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = toff + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & low & vbNewLine & R2 & low & vbNewLine & R3 & medium

        ElseIf step_wiz = 18 Then
            service_name = "Automatic Updates"
            service_id = "wuauserv"
            step_wiz += 1
            If My.Settings.ch18 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = toff
            service_description1 = "Enables the download and installation of Windows updates. If this service is disabled, this computer will not be able to use the Automatic Updates feature or the Windows Update Web site."
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = toff + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & medium

        ElseIf step_wiz = 19 Then
            ' The name and first description depend on get_lang. Values other than 0 or 1 leave
            ' both as the previous page set them.
            If get_lang() = 0 Then
                service_name = "visual effects"
                service_description1 = "Alpha CFG Wizard will disable any visual effect (such as themes, shadows etc.) to increase system performance."
            ElseIf get_lang() = 1 Then
                service_name = "efectele vizuale"
                service_description1 = "Alpha CFG Wizard va dezactiva efectele vizuale (ca de exemplu, temele desktop, umbre etc.) pentru a imbunatati performanta sistemului."
            End If
            ' Unlike the other tweak pages, this one carries a real service id, Themes, and uses
            ' the def prefix on both the checkbox and the title.
            service_id = "Themes"
            step_wiz += 1
            If My.Settings.ch19 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = def
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = def + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & low & vbNewLine & R2 & high & vbNewLine & R3 & high

        ElseIf step_wiz = 20 Then
            If get_lang() = 0 Then
                ' The name and description here are language-dependent text only, and service_id
                ' is set to "NULL" just below.
                service_name = "Search and disable other 2.500+ services"
                service_description1 = "Alpha CFG Wizard will search and disable more than 2.500 services that may slow down your system."
            ElseIf get_lang() = 1 Then
                service_name = "Cauta si dezactiveaza alte 2.500+ servicii"
                service_description1 = "Alpha CFG Wizard va cauta si dezactiva peste 2.500 de servicii ce ar putea incetini sistemul dvs."
            End If
            service_id = "NULL"
            step_wiz += 1
            If My.Settings.ch20 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = en
            ' The risk box is cleared and hidden here. No later branch in go_next sets Visible
            ' back to True, so the ratings written at the end of this branch, and anything left in
            ' the box, are not shown on this page or on the ones after it.
            RichTextBox1.Clear()
            RichTextBox1.Visible = False
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            Lab_tittle.Text = service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n
            RichTextBox1.Text = R1 & medium & vbNewLine & R2 & medium & vbNewLine & R3 & medium

        ElseIf step_wiz = 21 Then
            If get_lang() = 0 Then
                ' Only the name is chosen here. The description is chosen by a second language
                ' test after the checkbox has been set, and it follows the same 0 or 1 rule.
                service_name = "'Alpha' Experimental Engines"
            ElseIf get_lang() = 1 Then
                service_name = "Motoarele Experimentale 'Alpha'"
            End If
            service_id = "NULL"
            step_wiz += 1
            If My.Settings.ch21 = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = en
            If get_lang() = 0 Then
                service_description1 = "This level requires an elaborate analysis of the system. WARNING: Activating the experimental engines, could cause damage to the system, from security breaches to malfunction of some services, but will also increase the speed of the operating system."
            ElseIf get_lang() = 1 Then
                service_description1 = "Acest nivel necesita o analiza elaborata a sistemului. ATENTIE: Activarea motoarelor experimentale, poate provoca daune sistemului, de la brese de securitate pana la functionarea necorespunzatoare a unor servicii, dar de asemenea va mari considerabil viteza sistemului de operare."
            End If
            service_description2 = ""
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2
            ' Unlike the other tweak pages, this title keeps the en prefix in front of the name.
            Lab_tittle.Text = en + service_name + "?"
            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
            Me.Text = app_name & " - " & kstep & step_wiz & "/" & step_wiz_n

        ElseIf step_wiz = step_wiz_n - 1 Then

            ' This page is matched against the total rather than a fixed number. For example, with
            ' step_wiz_n = 23 it runs when step_wiz is 22 and leaves it at 23, so the next call
            ' reaches the end panel. If step_wiz_n - 1 were 21 or less, a fixed branch above would
            ' match first and this branch would not run.
            step_wiz += 1


            If My.Settings.ch_n_min_one = True Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
            CheckBox1.Text = en
            ' This branch sets no service_name, service_id or window title, so those keep what the
            ' previous page left. The title label is written directly here instead of being built
            ' from service_name.
            If get_lang() = 0 Then
                service_description1 = app_name & " will analyze possible Non-Microsoft harmful services installed on this computer and will disable them."
                service_description2 = ""
                Lab_tittle.Text = "Search and disable harmful services?"
            ElseIf get_lang() = 1 Then : service_description1 = app_name & " va analiza serviciile Non-Microsoft posibil daunatoare, instalate pe acest computer si le va dezactiva." : service_description2 = ""
                Lab_tittle.Text = "Cauta si dezactiveaza servicii daunatoare sistemului?"
            End If
            Lab_desc1.Text = service_description1
            Lab_desc2.Text = service_description2

            Lab_step.Text = kstep & step_wiz & "/" & step_wiz_n
        ElseIf step_wiz = step_wiz_n Then
            ' step_wiz is not incremented here, so any further call lands in this branch again and
            ' shows the end panel once more.
            show_end_pannel()
        End If
    End Sub

End Class
