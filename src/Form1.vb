Imports Microsoft.Win32
Partial Public Class Form1
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Runs the whole scan synchronously on the UI thread when the button is clicked. Each check adds
  ''' one list entry per file found. The list is never cleared here, so entries from an earlier
  ''' click stay and later results are appended after them.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
    ' Everything from the timer start to the last check sits inside one Try. The first exception
    ' ends the scan, and every check after the failing step is skipped.
    Try

      Dim rnd As New Random()
      ' Random.Next treats its upper bound as exclusive, so the interval falls between 100 and 999
      ' ms, for example 437. It is set before Start so the first tick already uses it. A new
      ' Random per click is seeded from the clock, so two clicks within the same clock tick can
      ' draw the same interval.
      Me.Timer1.Interval = rnd.Next(100, 1000)

      ' Reset before the scan starts. No intermediate value is assigned anywhere in the scan, so
      ' the bar goes from 0 straight to 100.
      Me.ProgressBar1.Value = 0

      ' Timer1 is a Windows Forms timer, whose Tick events are delivered through the UI message
      ' loop. This handler keeps that thread busy until the scan ends, so no Tick is handled until
      ' the handler returns.
      Me.Timer1.Start()

      ' Opened read-only, since the one-argument OpenSubKey overload is used. If the key is
      ' missing, OpenSubKey returns Nothing and the next line throws NullReferenceException. The
      ' Catch then shows the error and none of the file checks below run.
      Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList")

      Dim regs() As String = key.GetSubKeyNames()

      ' Me.Name is the form's Name property, used here as a subkey name under ProfileList. When no
      ' subkey of that name exists, OpenSubKey returns Nothing. A Using block accepts Nothing and
      ' skips Dispose at the end, and nothing inside reads keys, so the file checks run either
      ' way.
      Using keys As RegistryKey = key.OpenSubKey(Me.Name)

        ' Every path in this method is absolute, and only a profile path takes the account name at
        ' run time. Nothing resolves the Windows or Program Files folders, so an install on another
        ' drive is not matched. FileExists returns False when the file is missing, when the
        ' path names a directory, or when the file can't be read for lack of permission, so a
        ' False result does not prove absence.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Growler Guncam\Patch.exe") Then
          ' ListBox.Items.Add appends at the end and accepts duplicates, so entries appear in the
          ' order of these tests and the same text can show up many times. New entries are not
          ' painted until the handler returns, because painting also waits on the UI message loop
          ' that this handler keeps busy.
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        ' Matches only a profile folder literally named Administrator in the old Documents and
        ' Settings layout.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\Administrator\Local Settings\Temp\jisfije9fjoiee.tmp") Then
          ' This entry and the one above carry only the label, with no path. When both files are
          ' present, the list shows two identical "Trojan Downloader" lines and nothing tells the
          ' two files apart.
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        ' If the process runs as 32-bit on 64-bit Windows, the file system redirector maps
        ' C:\WINDOWS\system32 to SysWOW64. The tests under the Windows system32 folder and its
        ' drivers subfolder then look in that folder instead of the one written here.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kbiwkmnmqlvbrr.dll") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' The two names share a prefix and differ only at the end, but each has its own test. When
        ' both files are present, the list gets two "Root Virus" entries.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kbiwkmxjtnsstt.dll") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' Only the name and the location are tested. The file is never opened, so its content,
        ' size and signature play no part, and any file placed at this exact path is listed.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\sdjee3inf.dll") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' This file sits directly in the Windows folder, not in system32. The folder is part of
        ' the match, so a file of this name in another folder gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\svcr.exe") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' Labels are literal strings written into each test. "Malware" is reused for unrelated
        ' paths further down, so the label alone does not show which test fired, and changing one
        ' label changes nothing elsewhere.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\p2hhr.bat") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        ' This test looks at the root of drive C, apart from any Windows folder. The later
        ' cojpjy.exe and vbaaaah.exe tests look at the same root, each with its own label.
        If My.Computer.FileSystem.FileExists("C:\install.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' The drivers subfolder of system32 is matched as its own folder. A .sys file of this name
        ' placed directly in system32 gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\drivers\mrxdavv.sys") Then
          Me.ListBox1.Items.Add("System Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\Ipripex.dll") Then
          Me.ListBox1.Items.Add("Trojan Proxy")
        End If

        ' Every block has the same two-line shape: a literal path in the condition and a literal
        ' label in the Add. No helper is shared, so changing how a hit is reported means editing
        ' each Add line one by one.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\evdoserver.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' No test depends on another test's result, and there is no early exit. Each test that is
        ' reached runs on every click, however many hits came before it.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\sofatnet.exe") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\tapi.nfo") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' wiwow64.exe and wiawow32.sys further down are different names with separate tests, even
        ' though both get the "Backdoor Bot" label.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\wiwow64.exe") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\dvdpaly.exe") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' netskt.sys here gets "Root Agent". netsdk.sys further down, a name one letter apart,
        ' gets "Root Virus". The two tests are unrelated, and each label is fixed to its own path.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\netskt.sys") Then
          Me.ListBox1.Items.Add("Root Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\wingenocx.dll") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert")
        End If

        ' This driver name begins with the same letters as the two system32 DLLs tested as "Root
        ' Virus" above. Matching uses the full name, not a prefix, so another file with that
        ' prefix gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\drivers\kbiwkmvmpjenaw.sys") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' Each test matches one exact file name with no wildcard. A file of the same pattern with
        ' different digits is not listed.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\t4m0_162665395925.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\t4m0_405924308400.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\t4m0_443248186870.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\t4m0_548631547829.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\t4m0_877141447493.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' The tmp0_ names use a different prefix from the t4m0_ names above. The last of them has
        ' eleven digits after the underscore instead of twelve. As with the others, only an exact
        ' match is listed.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\tmp0_114648643773.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\tmp0_243900171281.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\tmp0_85629363808.bk.old") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' The uac*.tmp names are checked one by one. Their labels switch between "Trojan Fake
        ' Alert" and "Rogue Software (Protection System)" from name to name, so the label shown
        ' depends only on which file is present.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uac2e17.tmp") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uac31d0.tmp") Then
          Me.ListBox1.Items.Add("Rogue Software (Protection System)")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uacffb9.tmp") Then
          Me.ListBox1.Items.Add("Rogue Software (Protection System)")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uac8074.tmp") Then
          Me.ListBox1.Items.Add("Rogue Software (Protection System)")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uac8d8e.tmp") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uac933b.tmp") Then
          Me.ListBox1.Items.Add("Rogue Software (Protection System)")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\uacf734.tmp") Then
          Me.ListBox1.Items.Add("Rogue Software (Protection System)")
        End If

        ' These three DLL names are matched only inside this one Program Files folder. Copies
        ' elsewhere are not listed by these tests. msvcm80.dll is tested separately in another
        ' folder near the end of the method.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows AntiVirus Pro\msvcm80.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows Anti-Virus PRO)")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows AntiVirus Pro\msvcp80.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows Anti-Virus PRO)")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows AntiVirus Pro\msvcr80.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows Anti-Virus PRO)")
        End If

        ' 6to4v32.dll is tested again further down as "Trojan", so a present file is listed under
        ' two categories.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\6to4v32.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' The label "Trojan Goldun" is used by this test and by the rgadta.sys and rgadtm.dll
        ' tests below. The three tests are independent, so each present file adds its own entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\a99k.bin") Then
          Me.ListBox1.Items.Add("Trojan Goldun")
        End If

        ' certstore.dat is tested four times in this method, three times with the category alone
        ' and last with the path appended. A present file gives four entries.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\certstore.dat") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' FInstall.sys is tested three times in this method, twice here in different case and once
        ' with the path appended.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\FInstall.sys") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\Iasv32.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kwave.sys") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\wiawow32.sys") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\rgadta.sys") Then
          Me.ListBox1.Items.Add("Trojan Goldun")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\rgadtm.dll") Then
          Me.ListBox1.Items.Add("Trojan Goldun")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kbiwkmqlqpeexm.dat") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kbiwkmuevjkvtc.dat") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\netsdk.sys") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' Install.txt in system32 and the earlier C:\install.exe differ in folder and extension.
        ' They are separate tests with separate labels.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\Install.txt") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' This path is tested again further down in different case. Both tests hit the same file.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\HELP\SVCHOST.EXE") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' Prefetch names here carry a fixed suffix after the dash, and the test needs that exact
        ' suffix. A prefetch file for the same program with any other suffix gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Prefetch\SVCHOST.EXE-2EE5BAAE.pf") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' The 66D371 folder name is fixed, and each executable in it has its own block. The same
        ' file names in any other folder give no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\7U-5494B.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\9C-4F6E3.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\J0-746EF.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\TPULETE2.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\U6T7F4.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\V5-F7F12.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\WINXP18.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\WINXP68.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\66D371\Z8-37DEE.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' RegEx.fnr is in the same 66D371 folder as the executables above. It is the one file
        ' there labelled "Worm".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\RegEx.fnr") Then
          Me.ListBox1.Items.Add("Worm")
        End If

        ' Same file as the uppercase HELP\SVCHOST.EXE test above because lookups ignore case, so a
        ' present file is listed twice as "Root Virus".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Help\svchost.exe") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        ' This folder under system32 is fixed as well, so the same file name in another folder
        ' gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\483D8D\5067BD.EXE") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' Windows path lookups ignore case, so this block tests the same nine files as the
        ' uppercase block above. A file that is present gives two entries, and for several of them
        ' the two categories differ, for example "Trojan Agent" and then "Malware".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\7U-5494B.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\9C-4F6E3.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\J0-746EF.EXE") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\TPULETE2.EXE") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' Lower case here still matches the same file as the uppercase name above.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\u6t7f4.exe") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\V5-F7F12.EXE") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\winxp18.exe") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\winxp68.exe") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\66D371\Z8-37DEE.EXE") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' UNWISE.EXE is tested only in the ten folders named in this run of blocks, each labelled
        ' "Malware". The same file name in any other folder gives no entry.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Native Instruments\Pro-53\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Steinberg\Cubase SX\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Steinberg\Nuendo 2\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Steinberg\Nuendo 3\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Vstplugins\Camel\Cameleon5000Data\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Vstplugins\Camel\CamelPhat\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Vstplugins\Camel\CamelSpace\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Vstplugins\GMEDIAMusic\Uninstall\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        ' Spaces and plus signs in this path are plain characters. FileExists takes the whole
        ' string as a literal path and applies no pattern.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Vstplugins\rgcaudio z3ta+\z3ta+Uninstall\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Vstplugins\SCARBEE\VKFX User Presets\UNWISE.EXE") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        ' This file is tested again further down with a different category.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\sdra64.exe") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\ieapfltr32.dll") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' The profile SID in this path is fixed, so it matches only on a machine whose account has
        ' exactly this SID.
        If My.Computer.FileSystem.FileExists("C:\RECYCLER\S-1-5-21-1482476501-1644491937-682003330-1013\Desktop.ini") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' E.tmp and F.tmp are tested here, apart from the later run of single-character .tmp names
        ' that holds A to D and the digits. A search for one of these names has to cover both
        ' places.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\E.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\F.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\344.tmp") Then
          Me.ListBox1.Items.Add("Trojan Dropper")
        End If

        ' The same path is tested above with "Trojan Fake Alert", so a present file gives two
        ' entries with different categories.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\sdra64.exe") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        ' calc.dll here is a plain name. The later test with ",_IWMPEvents@0" appended looks for a
        ' different file name, so one file can match at most one of the two.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\calc.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' The LocalService profile folder is fixed in the path and not built from the current
        ' user. This test gives the same answer whichever account runs the scan.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\LocalService\ntuser.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\sconis.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        ' This DLL name is tested only inside this one Program Files subfolder. A file of the same
        ' name in system32 is not looked at by any test in this method.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Internet Explorer\msimg32.dll") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        ' The plugins subfolder is matched literally. Other install or profile locations of the
        ' same file give no entry.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Mozilla Firefox\plugins\NPMyWebS.dll") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        ' Each file in this folder has its own test and its own "Spyware" entry, and nothing tests
        ' the folder itself. A full set of these files gives one entry per file found. The
        ' uppercase executable test further down covers one more file in the same folder.
        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\chrome.manifest") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\install.rdf") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\rloci.bin") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\rlph.dll") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\rlservice.exe") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\rlxf.dll") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\RelevantKnowledge\components\rlxg.dll") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        ' These three shortcut tests point into the All Users Start Menu. Shortcuts in a single
        ' user's Start Menu are not tested here.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Start Menu\Programs\RelevantKnowledge\About RelevantKnowledge.lnk") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Start Menu\Programs\RelevantKnowledge\Privacy Policy and User License Agreement.lnk") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Start Menu\Programs\RelevantKnowledge\Support.lnk") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        ' msacm32.drv is tested in the Windows folder itself, not in system32. A file of this name
        ' in system32 gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\msacm32.drv") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\wuasirvy.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' tdlclk.dll here gets "Root Virus". tdlcmd.dll further down, with the same leading
        ' letters, gets "Root Agent". The label follows the exact name only.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\tdlclk.dll") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\oriu.tmp") Then
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        ' All Users\Application Data belongs to the older profile layout. The newer ProgramData
        ' location is tested only for the two downloader files near the end.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Application Data\WSDDSys\wsd.cfg") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows System Defender)")
        End If

        ' Default User is the template profile. A shortcut there is tested, but the same shortcut
        ' name in the current user's Start Menu is not.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\Default User\Start Menu\Programs\System Defender.lnk") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows System Defender)")
        End If

        ' The folder name and the file name repeat the same digits, and the test needs both to
        ' match exactly. The same executable in a folder with other digits gives no entry.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Application Data\66433931\66433931.exe") Then
          Me.ListBox1.Items.Add("Rogue Software (Multiple Softwares)")
        End If

        ' winupdate86.exe is tested again further down and labelled "Virus" there.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\winupdate86.exe") Then
          Me.ListBox1.Items.Add("Rogue Software (HomeAntiVirus2010)")
        End If

        ' Here mlex.tmp is a folder, and the test looks for svchost.exe inside it. The three
        ' blocks differ only in that folder name, so an svchost.exe under any other .tmp folder
        ' gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\mlex.tmp\svchost.exe") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\ueuc.tmp\svchost.exe") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\ibgy.tmp\svchost.exe") Then
          Me.ListBox1.Items.Add("Root Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\photo_id.exe") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert")
        End If

        ' Short temp names in system32 are matched by exact name only. A file such as 10.tmp is
        ' not listed.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\19.tmp") Then
          Me.ListBox1.Items.Add("Trojan Dropper")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\4.tmp") Then
          Me.ListBox1.Items.Add("Trojan Dropper")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\D.tmp") Then
          Me.ListBox1.Items.Add("Trojan Dropper")
        End If

        ' From here on the single-character names get "Trojan Agent". 19.tmp, 4.tmp and D.tmp
        ' above get "Trojan Dropper". The label is set per name, with no rule drawn from the name
        ' itself.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\A.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\B.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\2.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\3.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\5.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\6.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\9.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\C.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\7.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\8.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' PROGRA~1 and MYWEBS~1 are 8.3 short names. They resolve only when short names exist on
        ' the volume; otherwise this test returns False even if the long-named file is present.
        ' The next tests reach the same folder by its long name, so one file can be listed twice.
        If My.Computer.FileSystem.FileExists("C:\PROGRA~1\MYWEBS~1\BAR\1.BIN\MWSOEMON.EXE") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\PROGRAM FILES\MYWEBSEARCH\BAR\1.BIN\MWSSRCAS.DLL") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\PROGRAM FILES\MYWEBSEARCH\BAR\1.BIN\MWSBAR.DLL") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Prefetch\MWSOEMON.EXE-22AAA5A1.pf") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        ' An image file name is matched the same way as an executable. The extension has no effect
        ' on how a test behaves, and the file is never opened to check what it holds.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\F3BKGERR.JPG") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        ' The comma and the text after it are part of the string, so this matches only a file
        ' whose name literally contains them.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\calc.dll,_IWMPEvents@0") Then
          Me.ListBox1.Items.Add("E.Virus")
        End If

        ' This exact path is tested three times in this method, each adding a "Virus" entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\config\SYSTEM~1\ntuser.dll,_IWMPEvents@0") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        ' This is a numeric executable name directly in the Windows folder. Like the ntuser.dll
        ' tests around it, it gets "Virus".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\9129837.exe") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        ' Same string as the test just above.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\config\SYSTEM~1\ntuser.dll,_IWMPEvents@0") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\PROGRAM FILES\RELEVANTKNOWLEDGE\RLVKNLG.EXE") Then
          Me.ListBox1.Items.Add("Spyware")
        End If

        ' The prefetch file for the executable tested just above gets "Virus", while the
        ' executable itself gets "Spyware". When both are present, one install shows up under two
        ' categories.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Prefetch\RLVKNLG.EXE-2A0A2C3D.pf") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Prefetch\WIN16.EXE-104E630B.pf") Then
          Me.ListBox1.Items.Add("Trojan Dropper")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Prefetch\SETUP.EXE-0FE4EFC2.pf") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' DAQDRV.SYS is tested directly in system32, not in its drivers subfolder, unlike most
        ' .sys names in this method.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\DAQDRV.SYS") Then
          Me.ListBox1.Items.Add("Root Agent")
        End If

        ' The fourteen uppercase DLL tests in this run all add "Vundo Adware", while the lowercase
        ' run after it uses "Trojan Vundo". Both runs look in the same system32 folder, so the
        ' label depends only on which block matched.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\BIDATEMI.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\NUYAKETE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\YAHOSUZE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\GIRORADE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\HIPINEHA.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\NISIMOSE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\ZOLATODE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\HOZUMIFU.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\KAFUFIGU.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\SAWIGEWE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\SITIVOYU.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\NEYONEKE.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\RAFAWETI.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\ZISAWIDU.DLL") Then
          Me.ListBox1.Items.Add("Vundo Adware")
        End If

        ' The lowercase drive letter makes no difference to the lookup. This test begins the
        ' "Trojan Vundo" label used by the blocks that follow.
        If My.Computer.FileSystem.FileExists("c:\WINDOWS\system32\yigejiyu.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        ' Repeat of the certstore.dat test above, so one present file adds another identical
        ' entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\certstore.dat") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\gedesumi.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\hepozili.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\janifedu.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kegayezu.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\mejiyolo.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\tadovoyi.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        ' services.exe in the Windows Temp folder gets "Keylogger". The same name in the current
        ' user's AppData temp folder is tested near the end under "Password Thief".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\services.exe") Then
          Me.ListBox1.Items.Add("Keylogger")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\AskSBar\SrchAstt\1.bin\A2SRCHAS.DLL") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\ToolBand.dll") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Application Data\qnwbijsz\sbatcnov.exe") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        ' This test and the next share a label but look in different folders. One sits directly
        ' under All Users, the other under its Application Data subfolder.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\5381541\WS5381.exe") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows Enterprise Defender)")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\All Users\Application Data\d64a5\WS473.exe") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows Enterprise Defender)")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\tdlcmd.dll") Then
          Me.ListBox1.Items.Add("Root Agent")
        End If

        ' Points into the system profile's Internet cache under one fixed cache folder name. A
        ' copy in any other cache folder is not matched.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\config\systemprofile\Local Settings\Temporary Internet Files\Content.IE5\K96JIB65\xp_f050c[1].exe") Then
          Me.ListBox1.Items.Add("Rogue Software (Windows Enterprise Defender)")
        End If

        If My.Computer.FileSystem.FileExists("c:\windows\system32\twain_32.dll") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        ' Tests drive E only. Other removable or fixed drives are not checked.
        If My.Computer.FileSystem.FileExists("E:\Autorun.inf") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\Windows\System32\hjrwvuuutc.dll") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        ' The same file as the FInstall.sys test above, because case is ignored.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\FInstall.sys") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' reader_s.exe is tested again further down with the path appended to the label.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\reader_s.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' Matches only under this fixed SID folder in the Recycle Bin.
        If My.Computer.FileSystem.FileExists("C:\RECYCLER\S-1-5-21-0243936033-3052116371-381863308-1811\vsbntlo.exe") Then
          Me.ListBox1.Items.Add("Auto.Run Worm")
        End If

        ' This startup shortcut is in the system profile. The same shortcut name in the current
        ' user's Startup folder is tested near the end and labelled "Trojan Downloader" rather
        ' than "Trojan Agent".
        If My.Computer.FileSystem.FileExists("C:\Windows\system32\config\systemprofile\Start Menu\Programs\Startup\scandisk.lnk") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' VRT534D.TMP and VRTB931.TMP are separate exact names. Other files in the Windows Temp
        ' folder that start with VRT give no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\VRT534D.TMP") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\VRTB931.TMP") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' This system profile path uses the AppData\Roaming layout and a .DLL name. The earlier
        ' scandisk.lnk test uses the older Start Menu layout, so the two tests cover different
        ' layouts and different files.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\CONFIG\SYSTEMPROFILE\APPDATA\ROAMING\MICROSOFT\WINDOWS\START MENU\PROGRAMS\STARTUP\SCANDISK.DLL") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' NTUSER.DLL in the system profile folder is a different file from the LocalService
        ' ntuser.dll tested earlier. It also differs from the comma-suffixed names under
        ' config\SYSTEM~1, so each can add its own entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\CONFIG\SYSTEMPROFILE\NTUSER.DLL") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' READER_S.EXE here sits in the system profile folder, not in System32, where reader_s.exe
        ' is tested twice. Hits in the two folders are counted separately.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\CONFIG\SYSTEMPROFILE\READER_S.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\NOTEPAD.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' The __c00A63A6.dat name is matched exactly. __c00D8D9.exe and __C009BC04.DAT further
        ' down are separate tests with other labels.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\__c00A63A6.dat") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' The same file as the lowercase 6to4v32.dll test above, this time labelled "Trojan".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\6to4v32.dll") Then
          Me.ListBox1.Items.Add("Trojan")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWaySA\SrchAsDe\1.bin\deSrcAs.dll") Then
          Me.ListBox1.Items.Add("Web Adware")
        End If

        ' cojpjy.exe and vbaaaah.exe on the next test sit at the root of drive C, like install.exe
        ' near the top. Each of the three has its own label.
        If My.Computer.FileSystem.FileExists("C:\cojpjy.exe") Then
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        If My.Computer.FileSystem.FileExists("C:\vbaaaah.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper")
        End If

        ' This folder is under Program Files, not the Windows fonts folder. Fonts of the same
        ' names installed in the Windows fonts folder are not matched.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\bgothm.ttf") Then
          ' Each of the 97 font names in this run has its own test with the same label. There is
          ' no loop and no early exit, so a folder holding all of them gives 97 identical
          ' "Backdoor Bot" entries.
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\cityb___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\compi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\complex_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\comsc.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\counb___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\dutch.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\dutchb.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\dutchbi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\dutcheb.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\dutchi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\eurro___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\eurr____.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\gdt_____.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\gothice_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\gothicg_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\gothici_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\greekc__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\greeks__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocp2__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocp3__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocpeui.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocpeur.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocp___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isoct2__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isoct3__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocteui.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isocteur.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\isoct___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\italicc_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\italict_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\italic__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\monos.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\monosb.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\monosbi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\monosi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\monotxt_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' mtproxy1 to mtproxy9 are nine separate blocks. Nothing here builds names in a loop, so a
        ' tenth number would need a block of its own.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy1.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy2.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy3.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy4.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy5.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy6.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy7.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy8.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\mtproxy9.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\panroman.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romab___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romai___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romanc__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romand__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romans__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romantic.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\romant__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\sanssbo_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\sanssb__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\sansso__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\sanss___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\scriptc_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\scripts_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\simplex_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\stylu.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\supef___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' The swiss* names differ from each other by one to three letters. Each is a separate
        ' literal test, so a typo in one name disables only that test, and no error is raised.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swiss.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissb.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissbi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissbo.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissc.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisscb.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisscbi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisscbo.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissci.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissck.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisscki.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisscl.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisscli.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisse.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisseb.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissek.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissel.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissi.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissk.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swisski.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissko.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissl.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\swissli.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\syastro_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\symap___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\symath__.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\symeteo_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\symusic_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\techb___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\techl___.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\technic_.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\txt_____.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\umath.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Fonts\vinet.ttf") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' This Installer subfolder is under Program Files\Windows, not the Windows folder's own
        ' Installer folder. These three DLL tests share the "Backdoor Bot" label with the fonts
        ' above.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Installer\CustomRes.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Installer\InstBasicUI.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\Installer\InstRes.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' Also under Program Files\Windows, a separate folder from the real System32.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\AcSignExt.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\AcSignIcon.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\AcSignOpt.exe") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' The Redist\MS\System names match system library file names, but only this nested folder
        ' is tested. Copies in the Windows system folder are not listed by these tests.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\asycfilt.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\comcat.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\comctl32.ocx") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\comdlg32.ocx") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\msstkprp.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\msvbvm60.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\oleaut32.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\olepro32.dll") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' stdole2.tlb ends the run under Program Files\Windows. With the fonts, installer and
        ' System32 files above, the run holds 112 tests, all labelled "Backdoor Bot".
        If My.Computer.FileSystem.FileExists("C:\Program Files\Windows\System32\Redist\MS\System\stdole2.tlb") Then
          Me.ListBox1.Items.Add("Backdoor Bot")
        End If

        ' This task file is tested again further down with the path appended.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Tasks\{66BA574B-1E11-49b8-909C-8CC9E0E8E015}.job") Then
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\__c00D8D9.exe") Then
          Me.ListBox1.Items.Add("Trojan Vundo")
        End If

        ' The path differs from the others only in case, so it tests the same certstore.dat file
        ' again.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\certstore.dat") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\sshnas.dll") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert")
        End If

        ' ProgramData exists only on the newer Windows layout, while most paths above use the
        ' older one. On a given machine only one of the two sets can match.
        If My.Computer.FileSystem.FileExists("C:\ProgramData\Microsoft\Network\Downloader\qmgr0.dat") Then
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        ' qmgr1.dat pairs with qmgr0.dat above. A machine with both files shows two identical
        ' "Trojan Downloader" entries without paths.
        If My.Computer.FileSystem.FileExists("C:\ProgramData\Microsoft\Network\Downloader\qmgr1.dat") Then
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        ' The second test of winupdate86.exe, which gives the file a second entry with a different
        ' category.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\winupdate86.exe") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        ' Third test of the same ntuser.dll path.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\config\SYSTEM~1\ntuser.dll,_IWMPEvents@0") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\wow64main.exe") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\V0490Mon.exe") Then
          Me.ListBox1.Items.Add("Virus")
        End If

        ' fc.exe.tmp has two dots, and the whole string is the file name. A plain fc.exe in
        ' system32 does not match this test.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\fc.exe.tmp") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        ' This block and the six after it, together with fc.exe.tmp above, all add "Malware
        ' Packer". Eight hits give eight identical entries with no path to tell them apart.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\mjfcc.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\pmjjg.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\vstqn.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\uuspm.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\ebc.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\heb.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\llhfc.exe") Then
          Me.ListBox1.Items.Add("Malware Packer")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\ismhasrv.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent")
        End If

        ' From here on most entries append " - " and a path to the category, while earlier entries
        ' hold the category alone. Code that reads the list text has to accept both forms.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\760.exe") Then
          ' The path appears twice, once in the test and once in the label, and each copy is built
          ' from Environment.UserName. An edit to one copy must be made in the other, or the path
          ' shown will differ from the path tested.
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\760.exe")
        End If

        ' Second test of the reader_s.exe path, which gives a present file two entries.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\reader_s.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Windows\System32\reader_s.exe")
        End If

        ' The profile folder is built from Environment.UserName. This matches only when the folder
        ' under C:\Users carries exactly the account name, so a profile whose folder name differs
        ' from the account name is missed.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Local\Temp\lsass.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Users\" + Environment.UserName + "\AppData\Local\Temp\lsass.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Local\Temp\nsrbgxod.bak") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Users\" + Environment.UserName + "\AppData\Local\Temp\nsrbgxod.bak")
        End If

        ' "Password Thief" is used here and once more for a numbered executable in the older
        ' profile's temp folder further down. Both entries carry their path.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Local\Temp\services.exe") Then
          Me.ListBox1.Items.Add("Password Thief - C:\Users\" + Environment.UserName + "\AppData\Local\Temp\services.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Local\Temp\winlogon.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Users\" + Environment.UserName + "\AppData\Local\Temp\winlogon.exe")
        End If

        ' b.exe in the older profile's temp folder gets "Trojan Downloader". b.exe in the C:\Users
        ' temp folder near the end gets "Trojan Dropper". The two are separate tests.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\b.exe") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\b.exe")
        End If

        ' Unlike its neighbours, this entry carries the category only, without the path.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\a.exe") Then
          Me.ListBox1.Items.Add("Trojan Downloader")
        End If

        ' FIO32.DLL in system32 gets "Trojan Dropper", while FIO32.SYS in the drivers folder below
        ' gets "Trojan Agent". Each entry shows its own path.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\FIO32.DLL") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\SYSTEM32\FIO32.DLL")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\FREDDY75.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\FREDDY75.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\LD15.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\LD15.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\DRIVERS\FIO32.SYS") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\SYSTEM32\DRIVERS\FIO32.SYS")
        End If

        ' The RDR_ names run as eleven separate blocks with fixed digits. An RDR_ file with any
        ' other digits gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259626743.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259626743.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259622174.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259622174.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259623428.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259623428.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259627945.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259627945.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1260069350.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1260069350.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1260149473.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1260149473.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1260144407.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1260144407.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259605257.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259605257.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259605292.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259605292.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259609777.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259609777.EXE")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\RDR_1259617262.EXE") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\RDR_1259617262.EXE")
        End If

        ' WhoisCL.exe and the file in the next test are in system32, written as
        ' "Windows\System32". Both add "Trojan" followed by the path.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\WhoisCL.exe") Then
          Me.ListBox1.Items.Add("Trojan - C:\Windows\System32\WhoisCL.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\Windows\System32\mysidesearch_sidebar_uninstall.exe") Then
          Me.ListBox1.Items.Add("Trojan - C:\Windows\System32\mysidesearch_sidebar_uninstall.exe")
        End If

        ' This test looks for an Internet shortcut in the Favorites\Other folder under the
        ' C:\Users layout. The spaces in the file name are plain path characters, and the user
        ' part comes from Environment.UserName.
        If My.Computer.FileSystem.FileExists("C:\USERS\" + Environment.UserName + "\FAVORITES\OTHER\ONLINE SECURITY TEST.URL") Then
          Me.ListBox1.Items.Add("Browser Hijacker - C:\USERS\" + Environment.UserName + "\FAVORITES\OTHER\ONLINE SECURITY TEST.URL")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\TEMP\VNQJIXGNTS.TMP") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\TEMP\VNQJIXGNTS.TMP")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\__C009BC04.DAT") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\SYSTEM32\__C009BC04.DAT")
        End If

        ' Seven numeric .exe names in system32 follow, each with its own "Trojan Dropper" test.
        ' Files with other numbers give no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\11478.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\11478.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\15724.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\15724.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\18467.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\18467.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\19169.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\19169.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\26500.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\26500.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\29358.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\29358.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\6334.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\system32\6334.exe")
        End If

        ' The main executable of this folder is tested here, apart from the other files of the
        ' same folder near the end. Those use a different label text, so one install can show
        ' under two label forms.
        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\PC_Antispyware2010.exe") Then
          Me.ListBox1.Items.Add("Rogue Software - C:\Program Files\PC_Antispyware2010\PC_Antispyware2010.exe")
        End If

        ' cru629.dat is tested in system32 here and directly in the Windows folder further down,
        ' with the labels "Trojan Fake Alert" and "Trojan Fake Virus". Only the label and the
        ' appended path tell the two apart.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\cru629.dat") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert - C:\WINDOWS\system32\cru629.dat")
        End If

        ' The leading underscore is part of the name, so a file without it does not match this
        ' test.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\_scui.cpl") Then
          Me.ListBox1.Items.Add("Rogue Software (Home Anti-Virus) - C:\WINDOWS\system32\_scui.cpl")
        End If

        ' This label puts a family name in parentheses before " - " and the path. Code that splits
        ' an entry at " - " has to allow for parentheses in the category part.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\drivers\DnsFilter.sys") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\system32\drivers\DnsFilter.sys")
        End If

        ' The .dat names in this run carry fixed digits. A file with other digits in its name
        ' gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\bx4657.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\bx4657.dat")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\tw23567.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\tw23567.dat")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\bk20856.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\bk20856.dat")
        End If

        ' The .xxe files here and the .xe files further down are different names and are tested
        ' separately.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\010112010146100101.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\010112010146100101.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\010112010146103110.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\010112010146103110.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\010112010146111103.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\010112010146111103.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465249.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\0101120101465249.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465349.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\0101120101465349.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465350.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\0101120101465350.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465355.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\0101120101465355.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465548.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\0101120101465548.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465649.xxe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\0101120101465649.xxe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\hpm2.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\hpm2.dat")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\bk23567.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\bk23567.dat")
        End If

        ' The name has no extension, and FileExists tests it as written without adding one.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\fdgg34353edfgdfdf") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\fdgg34353edfgdfdf")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\tgm2.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\tgm2.dat")
        End If

        ' zpskon_ here and the zazodin_ names further down carry fixed digits after the
        ' underscore. They are tested in the older profile's temp folder, and each needs an exact
        ' match.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\zpskon_1260084453.exe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\zpskon_1260084453.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\mmsmark3.dat") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\WINDOWS\mmsmark3.dat")
        End If

        ' batmeter16.dll is tested in the Windows folder itself, not in system32.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\batmeter16.dll") Then
          Me.ListBox1.Items.Add("Trojan - C:\WINDOWS\batmeter16.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\gofopuda.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo - C:\WINDOWS\system32\gofopuda.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\jobaruse.dll") Then
          Me.ListBox1.Items.Add("Trojan Vundo - C:\WINDOWS\system32\jobaruse.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\c53pu21.dll") Then
          Me.ListBox1.Items.Add("Trojan Zlob - C:\WINDOWS\system32\c53pu21.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\opeia.exe") Then
          Me.ListBox1.Items.Add("Backdoor Bot - C:\WINDOWS\system32\opeia.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\winsts.sys") Then
          Me.ListBox1.Items.Add("Root Agent - C:\WINDOWS\system32\winsts.sys")
        End If

        ' "Password Thief" again, this time for a numbered executable in the older profile's temp
        ' folder. The path is built from Environment.UserName in both the test and the label.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\1488043378.exe") Then
          Me.ListBox1.Items.Add("Password Thief - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\1488043378.exe")
        End If

        ' This user Startup shortcut has the same name as the system profile one tested earlier.
        ' It gets "Trojan Downloader" where the other got "Trojan Agent".
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Start Menu\Programs\Startup\scandisk.lnk") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Documents and Settings\" + Environment.UserName + "\Start Menu\Programs\Startup\scandisk.lnk")
        End If

        ' The fourth certstore.dat test. This one appends the path to the category.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\certstore.dat") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\system32\certstore.dat")
        End If

        ' The third FInstall.sys test. A present file yields three "Backdoor Bot" entries in
        ' total.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\FInstall.sys") Then
          Me.ListBox1.Items.Add("Backdoor Bot - C:\WINDOWS\system32\FInstall.sys")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\kbdatat4.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\system32\kbdatat4.dll")
        End If

        ' csrss.exe is tested only in the older profile's temp folder. A file of this name in
        ' system32 is not looked at.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\csrss.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\csrss.exe")
        End If

        ' The same file name as the Administrator test near the top, but under the current
        ' account's profile. Each profile name needs its own line.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\jisfije9fjoiee.tmp") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\jisfije9fjoiee.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\pskfo83wijf89uwuhal8.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\pskfo83wijf89uwuhal8.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\restorer64_a.exe") Then
          Me.ListBox1.Items.Add("Virus - C:\WINDOWS\system32\restorer64_a.exe")
        End If

        ' BN10.tmp and BN11.tmp are tested in the current user's temp folder, while BN1, BN2 and
        ' BN34 are tested in the Windows Temp folder. Each name is tied to its one folder.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\BN10.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\BN10.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\zazodin_1250675363.exe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\zazodin_1250675363.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\zazodin_1250693792.exe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\zazodin_1250693792.exe")
        End If

        ' The [1] in this name is part of the literal path, and FileExists applies no wildcard or
        ' bracket pattern. The cache subfolder name is fixed, so the same file in another cache
        ' subfolder gives no entry.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temporary Internet Files\Content.IE5\E9ZFQ3ZZ\be.16[1].exe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temporary Internet Files\Content.IE5\E9ZFQ3ZZ\be.16[1].exe")
        End If

        ' A second fixed cache subfolder, tested separately. Each cache subfolder name needs its
        ' own block.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temporary Internet Files\Content.IE5\K7PL9SVL\fb.58[1].exe") Then
          Me.ListBox1.Items.Add("Worm (KoobFace) - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temporary Internet Files\Content.IE5\K7PL9SVL\fb.58[1].exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\cru629.dat") Then
          Me.ListBox1.Items.Add("Trojan Fake Virus - C:\WINDOWS\cru629.dat")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\srpira1250675331.exe") Then
          Me.ListBox1.Items.Add("Spyware - C:\WINDOWS\srpira1250675331.exe")
        End If

        ' The files of this folder are tested one by one. Eight of these ten tests append the path
        ' to the label, and the two that do not give entries with no path.
        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\AVEngn.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\AVEngn.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\htmlayout.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\htmlayout.dll")
        End If

        ' Category only, with no path appended.
        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\PC_Antispyware2010.cfg") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\pthreadVC2.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\pthreadVC2.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\wscui.cpl") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\wscui.cpl")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\data\daily.cvd") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\data\daily.cvd")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\Microsoft.VC80.CRT\Microsoft.VC80.CRT.manifest") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010")
        End If

        ' msvcm80.dll in this subfolder is a separate test from the msvcm80.dll test under the
        ' other Program Files folder near the top, and it gets a different label.
        If My.Computer.FileSystem.FileExists("C:\Program Files\PC_Antispyware2010\Microsoft.VC80.CRT\msvcm80.dll") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\Microsoft.VC80.CRT\msvcm80.dll")
        End If

        ' The LocalService Start Menu is a fixed profile path, so these shortcuts are matched the
        ' same way whoever runs the scan.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\LocalService\Start Menu\Programs\PC_Antispyware2010\PC_Antispyware2010.lnk") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Documents and Settings\LocalService\Start Menu\Programs\PC_Antispyware2010\PC_Antispyware2010.lnk")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\LocalService\Start Menu\Programs\PC_Antispyware2010\Uninstall.lnk") Then
          Me.ListBox1.Items.Add("Rogue Software (PC Anti-Spyware 2010 - C:\Documents and Settings\LocalService\Start Menu\Programs\PC_Antispyware2010\Uninstall.lnk")
        End If

        ' The category "Trojan (DNS Changer)" has a detail in parentheses before the " - "
        ' separator, like the KoobFace labels.
        If My.Computer.FileSystem.FileExists("C:\Program Files\DDnsFilter\DDnsFilter.dll") Then
          Me.ListBox1.Items.Add("Trojan (DNS Changer) - C:\Program Files\DDnsFilter\DDnsFilter.dll")
        End If

        ' A .log file under the older profile's Application Data folder is matched only by name
        ' and place, like every other test here.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Application Data\wiaserva.log") Then
          Me.ListBox1.Items.Add("Malware - C:\Documents and Settings\" + Environment.UserName + "\Application Data\wiaserva.log")
        End If

        ' braviax.exe in system32 gets "Trojan Fake Alert". The same name in the Windows folder
        ' further down gets "Trojan Downloader".
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\braviax.exe") Then
          Me.ListBox1.Items.Add("Trojan Fake Alert - C:\WINDOWS\system32\braviax.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\delself.bat") Then
          Me.ListBox1.Items.Add("Malware Trace - C:\WINDOWS\system32\delself.bat")
        End If

        ' dllcache is a subfolder of system32 and is matched on its own. A figaro.sys in any other
        ' folder gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\system32\dllcache\figaro.sys") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\system32\dllcache\figaro.sys")
        End If

        ' _ex-08.exe and _ex-68.exe are exact names. Files with other numbers give no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\_ex-08.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\Temp\_ex-08.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\_ex-68.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\WINDOWS\Temp\_ex-68.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\BN34.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\Temp\BN34.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\BN11.tmp") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Documents and Settings\" + Environment.UserName + "\Local Settings\Temp\BN11.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\BN1.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\Temp\BN1.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\BN2.tmp") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\Temp\BN2.tmp")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Temp\wpv781250688751.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\Temp\wpv781250688751.exe")
        End If

        ' This name is tested in the Cookies folder of the fixed LocalService profile and labelled
        ' "Fake Malware".
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\LocalService\Cookies\yzyfihu.exe") Then
          Me.ListBox1.Items.Add("Fake Malware - C:\Documents and Settings\LocalService\Cookies\yzyfihu.exe")
        End If

        ' Category only. The similarly named delself.bat in system32 above is listed with its
        ' path.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\delself.bat") Then
          Me.ListBox1.Items.Add("Malware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\LocalService\oashdihasidhasuidhiasdhiashdiuasdhasd") Then
          Me.ListBox1.Items.Add("Malware - C:\Documents and Settings\LocalService\oashdihasidhasuidhiasdhiashdiuasdhasd")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\braviax.exe") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\WINDOWS\braviax.exe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\prxid93ps.dat") Then
          Me.ListBox1.Items.Add("Malware - C:\WINDOWS\prxid93ps.dat")
        End If

        ' ikowin32.exe is tested only in the current user's Startup folder under the older profile
        ' layout.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Start Menu\Programs\Startup\ikowin32.exe") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Documents and Settings\" + Environment.UserName + "\Start Menu\Programs\Startup\ikowin32.exe")
        End If

        ' These .xe tests add "Trojan (KoobFace)", while the .xxe tests earlier add "Worm
        ' (KoobFace)". The label differs with the extension of the matched name.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\010112010146120114.xe") Then
          Me.ListBox1.Items.Add("Trojan (KoobFace) - C:\WINDOWS\010112010146120114.xe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101464949.xe") Then
          Me.ListBox1.Items.Add("Trojan (KoobFace) - C:\WINDOWS\0101120101464949.xe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465449.xe") Then
          Me.ListBox1.Items.Add("Trojan (KoobFace) - C:\WINDOWS\0101120101465449.xe")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0101120101465653.xe") Then
          Me.ListBox1.Items.Add("Trojan (KoobFace) - C:\WINDOWS\0101120101465653.xe")
        End If

        ' The .yux name gets the same "Trojan (KoobFace)" label as the .xe run above it.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\0535251103110107106.yux") Then
          Me.ListBox1.Items.Add("Trojan (KoobFace) - C:\WINDOWS\0535251103110107106.yux")
        End If

        ' Second test of the same task file as the earlier .job check.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Tasks\{66BA574B-1E11-49b8-909C-8CC9E0E8E015}.job") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\WINDOWS\Tasks\{66BA574B-1E11-49b8-909C-8CC9E0E8E015}.job")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\msa.exe") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\WINDOWS\msa.exe")
        End If

        ' The braces in these task file names are literal characters of the path. Each task name
        ' is fixed, so a task file with any other identifier gives no entry.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Tasks\{7B02EF0B-A410-4938-8480-9BA26420A627}.job") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\WINDOWS\Tasks\{7B02EF0B-A410-4938-8480-9BA26420A627}.job")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Tasks\{BB65B0FB-5712-401b-B616-E69AC55E2757}.job") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\WINDOWS\Tasks\{BB65B0FB-5712-401b-B616-E69AC55E2757}.job")
        End If

        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Tasks\{35DC3473-A719-4d14-B7C1-FD326CA84A0C}.job") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\WINDOWS\Tasks\{35DC3473-A719-4d14-B7C1-FD326CA84A0C}.job")
        End If

        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Local\Temp\b.exe") Then
          Me.ListBox1.Items.Add("Trojan Dropper - C:\Users\" + Environment.UserName + "\AppData\Local\Temp\b.exe")
        End If

        ' find.dll is tested under its own Program Files folder and labelled "Trojan Agent" with
        ' its path.
        If My.Computer.FileSystem.FileExists("C:\Program Files\Findbasic\find.dll") Then
          Me.ListBox1.Items.Add("Trojan Agent - C:\Program Files\Findbasic\find.dll")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\Iwin Games\IWINGAMESHOOKIE.DLL") Then
          Me.ListBox1.Items.Add("Trojan Downloader - C:\Program Files\Iwin Games\IWINGAMESHOOKIE.DLL")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        If My.Computer.FileSystem.FileExists("") Then
          Me.ListBox1.Items.Add("")
        End If

        ' This is reached only when no step above threw. On an exception the bar stays at the 0
        ' set earlier. ProgressBar throws ArgumentOutOfRangeException for a value outside
        ' Minimum..Maximum, and the Catch below would report that like any other error.
        Me.ProgressBar1.Value = 100
      End Using
      ' This line runs only when every step before it finished without an exception. keys, when it
      ' was not Nothing, was already disposed at End Using. A throw anywhere earlier skips this
      ' Close, because control goes straight to the Catch.
      key.Close()
    Catch ex As System.Exception
      ' ex.ToString includes the exception type, message and stack trace.
      MsgBox(ex.ToString, MsgBoxStyle.Critical, "Error!")
    End Try
    ' Placed after End Try, so it runs both after a full scan and after the error box. It also
    ' appears when the registry read failed and no file was checked.
    MsgBox("Virus and Spyware Scan Completed!")
  End Sub

End Class
