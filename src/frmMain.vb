Public Class frmMain
    Private GProgramm As New GProgramm

    Private Sub cmdStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStart.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        OpenFileDialog1.Filter = dlgOpenFilter
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The output is cleared only after a file is chosen, so cancelling keeps the last
            ' output.
            txtOut.Clear()
            If Me.GProgramm.LoadFile(OpenFileDialog1.FileName) = True Then
                Me.GProgramm.Resolution = Val(txtGenauigkeit.Text)
                ' Val reads only a point as decimal separator and stops at a comma, so "20,5"
                ' would give 20. After replacing, it gives 20.5. An empty field gives 0.
                Me.GProgramm.Durchmesser = Val(txtDurchmesser.Text.Replace(",", "."))
                Me.GProgramm.ZeilenNrStep = Val(txtZeilenNrStep.Text)

                ' If no button is checked, AchsenAuswahl keeps its previous value.
                If RadioXB.Checked = True Then Me.GProgramm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_XB
                If RadioYA.Checked = True Then Me.GProgramm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_YA
                If RadioKreisbogen.Checked = True Then Me.GProgramm.AchsenAuswahl = GProgramm.AchsenAuswahlConst.Achse_Kreisbogen

                ' False still means generation ran through, and the message warns that the output
                ' may contain errors.
                If Me.GProgramm.CodeGenerator() = True Then
                    MsgBox("Ausgabedatei erfolgreich generiert!", MsgBoxStyle.Information)
                Else
                    MsgBox("Während der Programm-Generierung ist mindestens 1 Fehler aufgetreten." & vbNewLine & _
                            "Möglicherweise ist das neue Programm Fehlerhaft!", MsgBoxStyle.Exclamation)
                End If
            Else
                MsgBox("Fehler")
            End If
        End If

    End Sub


    ''' <summary>
    ''' Digits, backspace and the comma pass; every other key is discarded by setting KeyChar to
    ''' ControlChars.NullChar. The comma is let through because it is turned into a point before
    ''' parsing.
    ''' </summary>
    Private Sub txtDurchmesser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            txtDurchmesser.KeyPress
        Dim Taste As Char

        Taste = e.KeyChar

        'Tasten von 0 bis 9, sowie Backspace 
        ' werden durchgelassen        
        If (Taste >= "0"c AndAlso Taste <= "9"c) _
                OrElse Taste = ControlChars.Back Then ' nur die Zahlen von 0 bis 9 und Backspace 

            ' Taste durchlassen   
        ElseIf Taste = ","c Then

        Else
            ' Taste nicht durchlassen 
            e.KeyChar = ControlChars.NullChar
        End If

    End Sub

    Private Sub LinkInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkInfo.LinkClicked
        Process.Start(urlInfo)
    End Sub

    Private Sub picLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picLogo.Click
        My.Forms.SplashScreen.cmdOK.Visible = True
        My.Forms.SplashScreen.ShowDialog()
    End Sub

    ''' <summary>
    ''' No separator is allowed here, so the accuracy is always a whole number.
    ''' </summary>
    Private Sub txtGenauigkeit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGenauigkeit.KeyPress
        Dim Taste As Char

        Taste = e.KeyChar

        'Tasten von 0 bis 9, sowie Backspace 
        ' werden durchgelassen        
        If (Taste >= "0"c AndAlso Taste <= "9"c) _
                OrElse Taste = ControlChars.Back Then ' nur die Zahlen von 0 bis 9 und Backspace 

            ' Taste durchlassen   

        Else
            ' Taste nicht durchlassen 
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub

    Private Sub DiesIstEineDemoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DiesIstEineDemoToolStripMenuItem.Click
        MsgBox("Dies ist eine Demo!" & vbNewLine & _
                "Um eine vollwertige Version zu erhalten," & vbNewLine & _
                "klicken Sie auf ""Mehr Info"" im Hauptfenster.", MsgBoxStyle.Information)
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Lizenzen As String = ""
        ' A read-only box with shortcuts off and the demo menu in place of the standard one blocks
        ' copying the output. Mono gives every TextBox a standard menu that would take precedence.
        txtOut.ContextMenu = Nothing
        txtOut.ContextMenuStrip = ContextMenuDemo
        txtOut.ShortcutsEnabled = False
        txtOut.ReadOnly = True

        ' The arc-only mode cannot be selected here, so only X -> B or Y -> A is possible.
        RadioKreisbogen.Enabled = False
        Me.Text = "CNC-Drehachsenberechnung - DEMO"
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            ' Update.exe must sit next to the executable; if the start fails, the error message is
            ' shown.
            Process.Start(Application.StartupPath & "\Update.exe")
        Catch ex As Exception
            MsgBox("Fehler beim Aufruf von Update.exe" & vbNewLine & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub DispayLizenzError()
        MsgBox("Ungültige Lizenz!" & vbNewLine & _
            "Sie sind nicht berechtigt, die Softare anzuwenden!" & vbNewLine & _
            "Um eine Lizenz zu erwerben wenden Sie sich an www.garvalio.de!" _
            , MsgBoxStyle.Exclamation, "Lizenz")
    End Sub

    ''' <summary>
    ''' Only digits are allowed, so the line-number step is a whole number.
    ''' </summary>
    Private Sub txtZeilenNrStep_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZeilenNrStep.KeyPress
        Dim Taste As Char

        Taste = e.KeyChar

        'Tasten von 0 bis 9, sowie Backspace 
        ' werden durchgelassen        
        If (Taste >= "0"c AndAlso Taste <= "9"c) _
                OrElse Taste = ControlChars.Back Then ' nur die Zahlen von 0 bis 9 und Backspace 

            ' Taste durchlassen   

        Else
            ' Taste nicht durchlassen 
            e.KeyChar = ControlChars.NullChar
        End If
    End Sub
End Class
