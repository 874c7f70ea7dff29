<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class keyterms
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Adware: software that shows unwanted advertisements or tracks browsing for advertisers." & vbCrLf & _
            "Backdoor Bot: malware that opens a hidden way in and lets a remote attacker control the computer." & vbCrLf & _
            "Browser Hijacker: software that changes browser settings such as the home page or search engine without consent." & vbCrLf & _
            "Keylogger: software that secretly records keystrokes, for example to capture passwords." & vbCrLf & _
            "Malware: any software written to harm a computer or its user." & vbCrLf & _
            "Password Thief: malware that steals stored or typed passwords and sends them to an attacker." & vbCrLf & _
            "Rogue Software: fake security software that reports false threats to push a purchase." & vbCrLf & _
            "Root Virus: malware that hides itself deep in the system (a rootkit) to avoid detection." & vbCrLf & _
            "Spyware: software that secretly gathers information about the user and sends it to others." & vbCrLf & _
            "Trojan: malware disguised as a harmless program that does harm once it runs." & vbCrLf & _
            "Virus: malware that copies itself into other files or programs to spread." & vbCrLf & _
            "Worm: malware that spreads by itself from computer to computer over a network."
        '
        'keyterms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 260)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "keyterms"
        Me.Text = "Key Terms"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

End Class
