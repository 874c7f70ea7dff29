Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler for Button2. It runs every check in sequence on the UI thread, so the form does not
    ''' repaint or respond until the last check and the message box are done. Each If stands alone,
    ''' so a hit never skips later checks, and the rows in ListBox1 follow the order of the checks
    ''' below. Items already in ListBox1 are kept, so a second click appends a second copy of every
    ''' hit.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The account name is Environment.UserName, used both as the profile folder and as the
        ' cookie file prefix, so a profile folder named otherwise is never matched. The drive is
        ' always C:. FileExists returns False instead of throwing when a folder is missing or
        ' cannot be read, so one absent profile does not stop the scan.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@stats.paypal[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@stats.paypal[2].txt")
        End If
        ' Cookie files are named account@domain[n].txt, and each index n is a separate file. Only
        ' the index written in the check is found, so a check for [1] never reports a [2] file of
        ' the same domain.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ads.widgetbucks[1].txt") Then
            ' Each If tests one complete path and adds at most one row. The number of rows from
            ' this Users-layout block therefore equals the number of the listed cookie files
            ' present in the account's folder: none found adds nothing, and three found adds three
            ' rows.
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ads.widgetbucks[1].txt")
        End If
        ' Only the [2] file is tested for this name, and it is tested only in the Users layout. A
        ' [1] file of the same name in the same folder adds no row, because FileExists matches the
        ' complete file name including the bracketed index.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@stat.dealtime[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@stat.dealtime[2].txt")
        End If
        ' FileExists compares whole file names, so this name and the longer name with an extra
        ' leading label checked further down are independent. A file that matches one of them
        ' never satisfies the other, and each adds a row only through its own check.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@base.liveperson[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@base.liveperson[1].txt")
        End If
        ' The file name here has no leading label before the domain part. Only this exact spelling
        ' is found, so a cookie saved with an added label, such as a subdomain, is not reported by
        ' this check.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@media6degrees[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@media6degrees[2].txt")
        End If
        ' The [2] index is fixed in the literal. When both [1] and [2] files of this name exist,
        ' only the [2] file is listed, and the [1] file is invisible to the scan.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ads.networldmedia[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ads.networldmedia[2].txt")
        End If
        ' The test uses only the account's own name as the cookie prefix. A cookie of this name
        ' saved with the Administrator prefix in the same folder is not reported, because no
        ' second check exists for it.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@adserver.adtechus[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@adserver.adtechus[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@bluestreak[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@bluestreak[1].txt")
        End If
        ' Like every check in this group, the folder comes from the current account's name.
        ' Cookies of the same name in another user's profile are not found even when the running
        ' account can read that folder.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@fastclick[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@fastclick[2].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@imrworldwide[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@imrworldwide[2].txt")
        End If
        ' The same msnportal.112.2o7[1] name is checked again under the Documents and Settings
        ' layout further down. A copy in each place gives two separate rows.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@msnportal.112.2o7[1].txt") Then
            ' This row carries the full Users-layout path. That lets a reader tell it apart from
            ' the row the Documents and Settings check of the same cookie name adds, which shows a
            ' different folder.
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@msnportal.112.2o7[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@questionmarket[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@questionmarket[2].txt")
        End If
        ' This name ends the same way as the shorter name checked above, but FileExists matches it
        ' only against a file with exactly these labels. A file named one way never satisfies the
        ' other check.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@server.iad.liveperson[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@server.iad.liveperson[2].txt")
        End If
        ' Several checks use names ending in .112.2o7 with different leading labels. Each label is
        ' a separate file name and needs its own If; no check here matches the whole family by
        ' pattern.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@paypal.112.2o7[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@paypal.112.2o7[1].txt")
        End If
        ' This name is checked three times for the current account: [1] here, [1] under Documents
        ' and Settings, and [2] there. It is checked once more in the fixed Administrator folder.
        ' Example: with all four files present, this one name adds four rows.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@serving-sys[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@serving-sys[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@thefind[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@thefind[2].txt")
        End If
        ' The name tested here has no "ad." label. It is a different file from the ad.yieldmanager
        ' names tested later, and each is reported only by its own checks.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@yieldmanager[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@yieldmanager[1].txt")
        End If
        ' These paths point into the systemprofile folder under System32\config, not a user
        ' profile. The prefixes "system", the account's and "Administrator" are tried as separate
        ' file names. Reading this folder can require elevated rights, and without them FileExists
        ' returns False and nothing is listed.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "system" + "@atdmt[1].txt") Then
            ' The literal "system" is a fixed prefix, not read from the environment. This check
            ' therefore returns the same result for every account that runs it, apart from
            ' differences in what each account is allowed to read in that folder.
            ListBox1.Items.Add("Adware - " + "C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "system" + "@atdmt[1].txt")
        End If
        ' If the process runs as 32-bit on 64-bit Windows, file system redirection maps paths
        ' under C:\Windows\System32 to SysWOW64. These systemprofile checks then look in that
        ' folder instead.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "system" + "@msnaccountservices.112.2o7[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "system" + "@msnaccountservices.112.2o7[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@atdmt[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@atdmt[1].txt")
        End If
        ' Windows compares paths without regard to case. If the running account is named
        ' Administrator in any casing, this check and the UserName check just before it test one
        ' file, so a single file there adds two identical rows.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@atdmt[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@atdmt[1].txt")
        End If

        ' The order in this folder is system, account, Administrator for the first name, and then
        ' system, account, Administrator for the second. The rows follow that order, so hits for
        ' one cookie name stay together in the list.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@msnaccountservices.112.2o7[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@msnaccountservices.112.2o7[1].txt")
        End If
        ' The folder, prefix and name are all literals. The result depends only on the machine and
        ' the read rights of the running account, never on its name.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@msnaccountservices.112.2o7[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@msnaccountservices.112.2o7[1].txt")
        End If


        ' This domain is checked with both the [1] and [2] indices and with both the account's and
        ' the "Administrator" prefixes. Each combination is its own file and can add its own row.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ad.yieldmanager[2].txt") Then
            ' The [2] checks for this name run before the [1] checks at the end of this group.
            ' When both indices exist, the [2] rows appear above the [1] rows in the list.
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ad.yieldmanager[2].txt")
        End If
        ' The folder is still the current account's profile, and only the prefix is the fixed
        ' "Administrator". For any other account, this matches only when a cookie with the
        ' Administrator prefix sits inside that account's own Cookies folder.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@ad.yieldmanager[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@ad.yieldmanager[2].txt")
        End If
        ' For an account named Administrator, this check and the next one build the same string. A
        ' single cookie file then adds two identical rows; for every other account the two checks
        ' test different files.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@doubleclick[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@doubleclick[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@doubleclick[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@doubleclick[1].txt")
        End If

        ' The [1] file is tested independently of the [2] file above. Both, either or neither can
        ' add rows, and a [1] hit is listed even when no [2] file exists.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ad.yieldmanager[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@ad.yieldmanager[1].txt")
        End If
        ' Same pairing as the [2] checks: the account folder combined with the fixed prefix. Each
        ' of the four ad.yieldmanager combinations in this group can add its own row, for up to
        ' four rows from this one name.
        If My.Computer.FileSystem.FileExists("C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@ad.yieldmanager[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Users\" + Environment.UserName + "\AppData\Roaming\Microsoft\Windows\Cookies\" + "Administrator" + "@ad.yieldmanager[1].txt")
        End If

        ' From here the paths use the Documents and Settings layout, where cookies sit directly in
        ' the profile's Cookies folder. The account name and "Administrator" each serve as both
        ' folder and prefix, so a pair tests one file twice only for an account named Administrator.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@questionmarket[1].txt") Then
            ' The Documents and Settings checks do not depend on the Users-layout checks above. A
            ' machine where both folder trees hold the same cookie name reports it once from each
            ' layout.
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@questionmarket[1].txt")
        End If
        ' Folder and prefix are both fixed here, so this looks at one profile whoever runs the
        ' scan. When that profile folder does not exist, FileExists returns False, and the pair
        ' contributes only the account's own row at most.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@questionmarket[1].txt") Then
            ' The row shows the fixed Administrator path, so it reads the same on every machine
            ' where it appears. Only its presence, not its text, changes with the machine.
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@questionmarket[1].txt")
        End If
        ' Only [1] is tested in this pair. The [2] and [3] files for this name are tested later
        ' and only for the current account, so an Administrator-folder file with those indices is
        ' not reported.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@kontera[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@kontera[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@kontera[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@kontera[1].txt")
        End If


        ' This Documents and Settings [1] check and the Users-layout [1] check earlier test
        ' different folders for the same cookie name, so one name can produce two rows with
        ' different paths.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@serving-sys[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@serving-sys[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@serving-sys[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@serving-sys[1].txt")
        End If
        ' The [1] file is checked for both the account and Administrator folders. The [2] file is
        ' checked later only for the current account.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@collective-media[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@collective-media[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@collective-media[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@collective-media[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@mediaplex[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@mediaplex[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@mediaplex[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@mediaplex[1].txt")
        End If

        ' Like the other pairs in this block, the account check comes directly before its
        ' Administrator counterpart. The two possible rows for this name therefore sit next to
        ' each other in the list.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@ads.pointroll[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@ads.pointroll[1].txt")
        End If

        ' ads.pointroll[1] and the pointroll[2] checked below differ in both label and index.
        ' Neither check finds the other's file, so both can be listed together.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@ads.pointroll[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@ads.pointroll[1].txt")
        End If
        ' bs.serving-sys and the serving-sys name checked earlier are separate file names.
        ' FileExists does no partial matching, so each is reported only by its own checks.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@bs.serving-sys[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@bs.serving-sys[1].txt")
        End If
        ' Only [2] is tested for this name. A pointroll[1] file in the same folder adds no row.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@pointroll[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@pointroll[2].txt")
        End If

        ' Unlike the pairs above, the account's checks for bs.serving-sys, pointroll[2] and
        ' apmebf[1] all run before the three Administrator checks. With all six files present, the
        ' list shows three account rows and then three Administrator rows, not alternating pairs.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@apmebf[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@apmebf[1].txt")
        End If

        ' This is the Administrator half of the bs.serving-sys pair. It is split from the account
        ' check by two other tests, which is why its row appears after the account's pointroll and
        ' apmebf rows.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@bs.serving-sys[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@bs.serving-sys[1].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@pointroll[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@pointroll[2].txt")
        End If
        ' This is the last of the Administrator Documents and Settings checks before the block
        ' that adds only bare text.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@apmebf[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + "Administrator" + "\Cookies\" + "Administrator" + "@apmebf[1].txt")
        End If

        ' From here most hits add only the bare text "Adware" with no path. Different hits
        ' therefore show as identical rows, and only the row count tells them apart. For example,
        ' three cookie hits and two toolbar hits add five rows: three with paths and two reading
        ' just "Adware".
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + "system" + "@2o7[1].txt") Then
            ' The name here is checked in the same systemprofile folder as the atdmt and
            ' msnaccountservices names above. Those add full paths, but this adds only "Adware",
            ' so the list does not show which file was found.
            ListBox1.Items.Add("Adware")
        End If
        ' This pair uses the same two prefix sources as the earlier systemprofile checks, "system"
        ' and the account name. No Administrator variant is tested for this name.
        If My.Computer.FileSystem.FileExists("C:\Windows\System32\config\systemprofile\AppData\Roaming\Microsoft\Windows\Cookies\" + Environment.UserName + "@2o7[1].txt") Then
            ListBox1.Items.Add("Adware")
        End If
        ' Toolbar files are looked up only under C:\Program Files\MyWebSearch\bar\1.bin, using
        ' these exact names. Windows paths ignore case, so "F3CJPEG.DLL" also matches a file
        ' stored in lowercase.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3CJPEG.DLL") Then
            ' FileExists returns False for a path that names a folder, and DirectoryExists returns
            ' False for a file. The file checks in this group and the folder check at its end
            ' therefore never match the same entry.
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3DTACTL.DLL") Then
            ' Each file name in 1.bin is its own check, so the rows from this folder count the
            ' listed names present, not all files in it. An unlisted file there adds nothing.
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3HISTSW.DLL") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3HTMLMU.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3HTTPCT.DLL") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3IMSTUB.DLL") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3POPSWT.DLL") Then
            ListBox1.Items.Add("Adware")
        End If


        ' This same screen-saver name is tested again directly under SYSTEM32 near the end. A copy
        ' in each folder gives two bare rows that cannot be told apart in the list.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3PSSAVR.SCR") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3REPROX.DLL") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3RESTUB.DLL") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3SCHMON.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3SCRCTR.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3SPACER.WMV") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "F3WALLPP.DAT") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "FWPBUDDY.PNG") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The .JAR and .MANIFEST files that share this stem are separate names with separate
        ' checks. Both present gives two rows, and either one alone gives one.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3FFXTBR.JAR") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3FFXTBR.MANIFEST") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3HIGHIN.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3HTML.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3IMPIPE.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3MEDINT.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3MSG.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        ' Like the other .JAR and .MANIFEST pair, these two files are tested separately. A missing
        ' manifest does not stop the archive from being reported.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3NTSTBR.JAR") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3NTSTBR.MANIFEST") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3OUTLCN.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3PLUGIN.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3SKIN.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3SKPLAY.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "M3SRCHMN.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The file names in 1.bin are literals, and their extensions are part of the match. A file
        ' with the same stem and a different extension adds no row.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "MWSOEMON.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "MWSOESTB.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "MWSSVC.EXE") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\1.bin\" + "NPMYWEBS.DLL") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The folder is tested after its files and independently of them. For example, 1.bin
        ' present and holding 3 of the listed files gives 4 rows, present but empty gives 1 row,
        ' and absent gives 0.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\1.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        ' Avatar holds one listed file, and its folder check follows. Together they add 0, 1 or 2
        ' rows for this subfolder.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Avatar\" + "COMMON.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Avatar") Then
            ListBox1.Items.Add("Adware")
        End If

        ' Cache entries are matched by fixed file names, some with a .bin extension and some
        ' without. Any other file in the Cache folder is not reported.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "002689A9") Then
            ' The name is tested exactly as written, with no extension. A file with this stem plus
            ' .bin is not matched, and neither is the reverse for the names that do carry .bin.
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "00268EC9") Then
            ListBox1.Items.Add("Adware")
        End If

        ' This check carries the .bin extension. As with the bare names above, only this exact
        ' spelling is matched.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "00269179.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "0026A38A.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "0026AD2F.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "0026AFA0.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "0026B0D8") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "002AC799.bin") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "002ACAB6.bin") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "002ACC5C.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "002ACD85.bin") Then
            ListBox1.Items.Add("Adware")
        End If

        ' files.ini sits among the numbered cache entries and is tested the same way. Its presence
        ' alone adds one row, with no link to the other cache files.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Cache\" + "files.ini") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The Cache folder check follows its file checks. An empty Cache folder still adds this
        ' one row.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Cache") Then
            ListBox1.Items.Add("Adware")
        End If

        ' Game holds three listed files, and each adds its own row when present. The folder check
        ' after them adds a fourth row whenever the folder exists.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Game\" + "CHECKERS.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Game\" + "CHESS.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Game\" + "REVERSI.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Game") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The History file name "search3" has no extension. Only a file with exactly this name is
        ' matched.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\History\" + "search3") Then
            ListBox1.Items.Add("Adware")
        End If
        ' Like the other subfolders, History adds one row for the folder besides any row for its
        ' file.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\History") Then
            ListBox1.Items.Add("Adware")
        End If
        ' The icon files are matched by exact name in the icons folder. Six names are listed, and
        ' an icon with any other name adds no row.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\icons\" + "CM.ICO") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\icons\" + "MFC.ICO") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\icons\" + "PSS.ICO") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\icons\" + "SMILEY.ICO") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\icons\" + "WB.ICO") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\icons\" + "ZWINKY.ICO") Then
            ListBox1.Items.Add("Adware")
        End If

        ' With all six icons present, the icons subfolder adds 7 rows: one per icon and one for
        ' the folder.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\icons") Then
            ListBox1.Items.Add("Adware")
        End If


        ' Only the listed names in Message\COMMON are tested. Each one found adds its own "Adware"
        ' row, so a full set of these files adds one row per check.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "ask_logo.gif") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "autoup.gif") Then
            ' autoup.gif and the autoup.htm tested next share a stem but differ in extension. Each
            ' is checked and reported on its own.
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "autoup.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "center.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "index.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "mid_dots.gif") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "mws_logo.gif") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "protect.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "shocked.gif") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "stop.gif") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "systray.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "systrayp.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "tp_grad.gif") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON\" + "warn.gif") Then
            ListBox1.Items.Add("Adware")
        End If


        ' The COMMON folder check follows its file checks. With all fourteen listed files present,
        ' COMMON accounts for fifteen rows.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Message\COMMON") Then
            ListBox1.Items.Add("Adware")
        End If

        ' COMMON.F3S is a file at the Message level, next to the COMMON folder rather than inside
        ' it. Its check is unaffected by whether the COMMON folder exists.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Message\COMMON.F3S") Then
            ListBox1.Items.Add("Adware")
        End If


        ' COMMON is inside Message, so whenever the COMMON folder check matches, this check
        ' normally matches too. An empty COMMON folder alone therefore yields at least two rows.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Message") Then
            ListBox1.Items.Add("Adware")
        End If

        ' This COMMON.F3S path differs from Message\COMMON.F3S and Avatar\COMMON.F3S. Each of the
        ' three locations adds its own row when its file exists.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\COMMON.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The Notifier names here are full paths written as single literals, with no
        ' folder-plus-name concatenation. Changing the folder means editing each literal in turn.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\DOG.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\FISH.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\KUNGFU.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\LIFEGARD.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\MAID.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\MAILBOX.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\OPERA.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\ROBOT.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\SEDUCT.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Notifier\SURFER.F3S") Then
            ListBox1.Items.Add("Adware")
        End If

        ' With all eleven listed Notifier files present, this folder adds twelve rows: eleven for
        ' the files and one for the folder.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Notifier") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The Settings checks test four exact names, and each present file adds one row.
        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Settings\prevcfg2.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Settings\setting2.htm") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Settings\settings.dat") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\MyWebSearch\bar\Settings\s_pid.dat") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The Settings folder is tested after its files and adds a row even when it is empty.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar\Settings") Then
            ListBox1.Items.Add("Adware")
        End If

        ' Every subfolder checked above lies under bar, so any subfolder match normally comes with
        ' a match here. Example: if only an empty Settings folder exists, the Settings, bar and
        ' top-level folder checks each add one row, 3 rows in all.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch\bar") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The top-level install folder is checked last in this tree. It adds one row even when
        ' nothing inside it was found, so an empty leftover folder still counts as a hit.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\MyWebSearch") Then
            ListBox1.Items.Add("Adware")
        End If

        ' FunWebProducts is a second install folder with its own fixed file names. A hit here is
        ' listed exactly like a MyWebSearch hit, as bare "Adware".
        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\ScreenSaver\Images\0310B81F.urr") Then
            ' Only one file name is listed for the Images folder, so any other file there adds no
            ' row.
            ListBox1.Items.Add("Adware")
        End If

        ' Images lies inside ScreenSaver, and ScreenSaver lies inside the top folder. An existing
        ' Images folder normally makes all three folder checks match, adding three rows.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\FunWebProducts\ScreenSaver\Images") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\FunWebProducts\ScreenSaver") Then
            ListBox1.Items.Add("Adware")
        End If

        ' The Shared\Cache files are full literal paths. The "-new" variants tested below are
        ' separate names, so a plain and a "-new" copy of the same button file add two rows.
        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\Shared\Cache\CursorManiaBtn.html") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\Shared\Cache\MyFunCardsIMBtn-new.html") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\Shared\Cache\MyFunCardsIMBtn.html") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\Shared\Cache\SmileyCentralBtn.html") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\Shared\Cache\WebfettiBtn-new.html") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("C:\Program Files\FunWebProducts\Shared\Cache\WebfettiBtn.html") Then
            ListBox1.Items.Add("Adware")
        End If

        ' With all six listed Cache files present, this tree adds 9 rows: six files plus the
        ' Cache, Shared and top-level folders. Any ScreenSaver rows come on top of that.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\FunWebProducts\Shared\Cache") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\FunWebProducts\Shared") Then
            ListBox1.Items.Add("Adware")
        End If

        ' This top-level folder check matches whenever either the ScreenSaver or the Shared branch
        ' exists.
        If My.Computer.FileSystem.DirectoryExists("C:\Program Files\FunWebProducts") Then
            ListBox1.Items.Add("Adware")
        End If


        ' C:\WINDOWS\SYSTEM32 differs in case from the C:\Windows\System32 used above, but it
        ' names the same folder because Windows paths are case-insensitive. F3PSSAVR.SCR is also
        ' checked under 1.bin, and a copy in each place gives two rows.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\" + "F3PSSAVR.SCR") Then
            ' The row is bare text, as it is for the copy under 1.bin. When both copies exist, the
            ' two rows look identical, and only their position in the list shows which check added
            ' them.
            ListBox1.Items.Add("Adware")
        End If
        ' Prefetch file names carry a suffix after the executable name. Only this exact suffix
        ' matches, so a prefetch file for the same executable with another suffix is not found.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\Prefetch\" + "M3SKPLAY.EXE-08DD6D84.pf") Then
            ' The Prefetch folder may not be readable by the running account. In that case
            ' FileExists returns False and this check adds nothing, with no error shown.
            ListBox1.Items.Add("Adware")
        End If


        ' The prefix and folder are joined in one literal here, but the row still has the same
        ' "Adware - path" form as the cookie entries. The tested path and the listed path must be
        ' kept in step by hand.
        If My.Computer.FileSystem.FileExists("C:\WINDOWS\SYSTEM32\" + "GTDownDE_87.ocx") Then
            ' Unlike the bare screen-saver row above, this row shows its full path in the same
            ' upper-case form that was tested.
            ListBox1.Items.Add("Adware - C:\WINDOWS\SYSTEM32\" + "GTDownDE_87.ocx")
        End If
        ' These Documents and Settings checks add the [2] and [3] indices for domains whose [1]
        ' file is checked above. Each index is a separate file and is reported separately.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@kontera[3].txt") Then
            ' The [3] check runs before the [2] check for the same name. When both exist, the [3]
            ' row appears above the [2] row, and the [1] row from the earlier pair appears above
            ' both.
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@kontera[3].txt")
        End If
        ' Only the current account's folder is tested for [2]. A collective-media[2] file in the
        ' Administrator folder adds no row, although [1] is tested there.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@collective-media[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@collective-media[2].txt")
        End If
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@kontera[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@kontera[2].txt")
        End If
        ' This is the Documents and Settings [2] check for serving-sys. Together with the [1]
        ' checks, one account can list this name from up to three paths.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@serving-sys[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@serving-sys[2].txt")
        End If
        ' In this layout, atdmt is tested only at index [2] and only for the current account. Its
        ' [1] file is tested only inside systemprofile, so an atdmt[1] cookie here adds no row.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@atdmt[2].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@atdmt[2].txt")
        End If
        ' This .112.2o7 name with its own leading label is tested only in this folder and only at
        ' index [1].
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@microsoftwga.112.2o7[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@microsoftwga.112.2o7[1].txt")
        End If
        ' This Documents and Settings row and the Users-layout row for the same name carry
        ' different paths. When both files exist, the list shows two distinguishable rows.
        If My.Computer.FileSystem.FileExists("C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@msnportal.112.2o7[1].txt") Then
            ListBox1.Items.Add("Adware - " + "C:\Documents and Settings\" + Environment.UserName + "\Cookies\" + Environment.UserName + "@msnportal.112.2o7[1].txt")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If
        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If

        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If


        If My.Computer.FileSystem.FileExists("") Then
            ListBox1.Items.Add("Adware")
        End If


        ' MsgBox is modal, so the next line runs only after the user closes the dialog, and the
        ' progress bar stays where it was while the dialog is shown. The message appears whether
        ' or not any hit was listed.
        MsgBox("Adware Scan Completed!")
        ' The bar jumps straight to full with no steps in between. A value of 100 fills it only
        ' while ProgressBar1 keeps its default range of 0 to 100. A Maximum below 100 makes this
        ' assignment throw ArgumentOutOfRangeException after the dialog has already reported the
        ' scan as completed.
        ProgressBar1.Value = 100

    End Sub
End Class
