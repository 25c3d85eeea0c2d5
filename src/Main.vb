' Edits a small connection settings file and deploys a script file in a directory that Main_Load
' first takes from a logon through the DvApi32 COM interface. The field Pfad holds that directory,
' and every file name is appended to it. Save_Data writes the settings as key=value lines in a
' fixed order, and Load_Data reads them back by position only, so the two must change together.
' The phone system choice decides which other settings can be edited. The script button backs up
' any existing connect.dcc before replacing it with the copy next to the program.
Imports System.IO

Public Class Main
    ''' <summary>
    ''' Ends in a backslash once set. It stays Nothing until the logon or the folder menu sets it.
    ''' </summary>
    Dim Pfad As String

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            DavidPfad_ermitteln()
        Catch ex As Exception
            MsgBox("Fehler beim verbinden mit Tobit, Anwendung wird geschlossen.", MsgBoxStyle.Critical, "Fehler")
            Me.Close()
        End Try

        ' Selecting an entry raises SelectedIndexChanged, which sets the parameter controls'
        ' enabled state before any file is read. The silent Load_Data then replaces the choice if
        ' the file can be read, and a missing file shows no message.
        cmb_Telefonanlage.SelectedIndex = 0
        Load_Data(False)
    End Sub

    Private Sub Save_Data()
        Dim writer As StreamWriter
        Try

            ' False overwrites the file rather than appending. The Finally block closes the
            ' writer, which flushes the lines.
            writer = New StreamWriter(Pfad & "konfiguration.ini", False)


            writer.WriteLine("[connect]")
            ' The list index is stored, not the text, so reordering the combo box items changes
            ' what an existing file selects.
            writer.WriteLine("Typ=" & cmb_Telefonanlage.SelectedIndex)

            ' Load_Data skips the pbx line and restores the choice from Typ alone. The four
            ' Agfeo-style entries share one value.
            Select Case cmb_Telefonanlage.Text
                Case "Standard"
                    writer.WriteLine("pbx=agfeo1")
                Case "Agfeo AS32"
                    writer.WriteLine("pbx=agfeo1")
                Case "Agfeo AS40"
                    writer.WriteLine("pbx=agfeo1")
                Case "Agfeo AS40P"
                    writer.WriteLine("pbx=agfeo1")
                Case "Elmeg"
                    writer.WriteLine("pbx=elmeg")
                Case "variabel"
                    writer.WriteLine("pbx=")
            End Select
            ' Booleans are written as lowercase true/false, which CBool in Load_Data accepts.
            writer.WriteLine("azvw=" & chb_Azvw.Checked.ToString.ToLower)
            writer.WriteLine("rihmb=" & chb_Rihmb.Checked.ToString.ToLower)
            ' rdb_ctp1 maps to exp. Any other state, including no button checked, is saved as imp.
            If rdb_ctp1.Checked = True Then
                writer.WriteLine("ctp=exp")
            Else
                writer.WriteLine("ctp=imp")
            End If
            MsgBox("Daten wurden gespeichert.", MsgBoxStyle.Information, "Speichern erfolgreich")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler")

        Finally
            ' writer is still Nothing when the constructor itself throws.
            If Not writer Is Nothing Then
                writer.Close()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' msg decides whether success and errors are shown. At startup it is False, so a missing file
    ''' fails silently.
    ''' </summary>
    Private Sub Load_Data(ByVal msg As Boolean)

        Dim reader As StreamReader
        Dim args(0) As String
        Try

            reader = New StreamReader(Pfad & "konfiguration.ini")
            ' Reading follows Save_Data's line order. The [connect] header is skipped here, and
            ' the pbx line after Typ is skipped below.
            reader.ReadLine()
            args(0) = reader.ReadLine()
            ' Each line is split on the equals sign. For Typ=3 this gives Typ and 3, so index 3 is
            ' selected.
            args = args(0).Split(New [Char]() {"="c})
            cmb_Telefonanlage.SelectedIndex = CInt(args(1))

            'auswählen des Pbx-Typ
            reader.ReadLine()
            args(0) = reader.ReadLine()
            args = args(0).Split(New [Char]() {"="c})
            ' If a line is missing, ReadLine returns Nothing and Split throws. The catch then
            ' leaves controls already set from earlier lines with their new values.
            chb_Azvw.Checked = CBool(args(1))

            'Azvw auf checked oder unchecked
            args(0) = reader.ReadLine()
            args = args(0).Split(New [Char]() {"="c})
            chb_Rihmb.Checked = CBool(args(1))

            'Rihmb auf checked oder unchecked
            args(0) = reader.ReadLine()
            args = args(0).Split(New [Char]() {"="c})
            ' Any value other than exp selects rdb_ctp2.
            If args(1) = "exp" Then
                rdb_ctp1.Checked = True
            Else
                rdb_ctp2.Checked = True
            End If

            If msg = True Then
                MsgBox("Daten wurden geladen.", MsgBoxStyle.Information, "Laden erfolgreich")
            End If
        Catch ex As Exception
            If msg = True Then
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler")
            End If
        Finally
            If Not reader Is Nothing Then
                reader.Close()
            End If
        End Try
    End Sub

    Sub DavidPfad_ermitteln()
        Dim DAI As DvApi32.DavidAPI
        Dim Account As DvApi32.Account


        ' A failure here or in Logon propagates to the handler in Main_Load.
        DAI = CreateObject("DVOBJAPILib.DvISEAPI", "")
        With DAI
            .LoginOptions = CType(1, DvApi32.DvLoginOptions)
            Account = .Logon()
        End With
        ' The common folder under the server root becomes Pfad. The account is logged off right
        ' after, because only the path is needed.
        Pfad = Account.DavidRoot.ToString & "\Tld\COMMON\"
        Account.Logoff()
    End Sub

    Private Sub btn_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Save.Click
        Save_Data()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without the form's normal closing sequence.
    ''' </summary>
    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        End
    End Sub

    Private Sub LadenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LadenToolStripMenuItem.Click
        Load_Data(True)
    End Sub

    Private Sub SpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem.Click
        Save_Data()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        End
    End Sub

    Private Sub PfadWechselnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PfadWechselnToolStripMenuItem.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Pfad is replaced even when the chosen folder has no settings file, so later saves
            ' and script copies go there.
            Pfad = FolderBrowserDialog1.SelectedPath & "\"
            If File.Exists(Pfad & "konfiguration.ini") = True Then
                If MsgBox("Sollen die Daten geladen werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Daten laden?") = MsgBoxResult.Yes Then
                    Load_Data(True)
                End If
            End If
        End If
    End Sub

    Sub Deaktivieren_Parameter()
        chb_Azvw.Enabled = False
        chb_Rihmb.Enabled = False
        gb_Verbindungsart.Enabled = False
    End Sub

    Sub Aktivieren_Parameter()
        chb_Azvw.Enabled = True
        chb_Rihmb.Enabled = True
        gb_Verbindungsart.Enabled = True
    End Sub

    Private Sub cmb_Telefonanlage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Telefonanlage.SelectedIndexChanged
        ' Only the variabel entry makes the extra parameters editable. For other types they are
        ' disabled, but Save_Data still writes their current values.
        If cmb_Telefonanlage.Text = "variabel" Then
            Aktivieren_Parameter()
        Else
            Deaktivieren_Parameter()
        End If

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub btn_Script_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Script.Click
        If File.Exists(Pfad & "connect.dcc") = True Then
            Dim i As Integer = 1
            ' Finds the first free backup number. With connect1.dcc and connect2.dcc present, i
            ' ends at 3, so the old script becomes connect3.dcc.
            While File.Exists(Pfad & "connect" & i & ".dcc") = True
                i = i + 1
            End While
            Try
                ' The old script is kept as a copy first and only then overwritten, so a failed copy
                ' leaves it in place.
                File.Copy(Pfad & "connect.dcc", Pfad & "connect" & i & ".dcc")
                File.Copy(Application.StartupPath & "\connect.dcc", Pfad & "connect.dcc", True)
            Catch ex As DirectoryNotFoundException
                MsgBox("Das Verzeichniss " & Pfad & " existiert nicht.")
                Exit Sub
            Catch ex As Security.SecurityException
                MsgBox("Es bestehn nicht die benötigten Rechte.")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            MsgBox("Skript wurde erfolgreich kopiert.", MsgBoxStyle.Information, "Meldung")
        Else
            Try
                ' No script exists yet, so the shipped copy is placed without overwriting and no
                ' backup is made.
                File.Copy(Application.StartupPath & "\connect.dcc", Pfad & "connect.dcc")
            Catch ex As DirectoryNotFoundException
                MsgBox("Das Verzeichniss " & Pfad & " existiert nicht.")
                Exit Sub
            Catch ex As Security.SecurityException
                MsgBox("Es bestehn nicht die benötigten Rechte.")
                Exit Sub
            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try
            MsgBox("Skript wurde erfolgreich kopiert.", MsgBoxStyle.Information, "Meldung")
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim diagnosis As New Process

        diagnosis.StartInfo.FileName = "www.connect-service.example"
        ' The fixed target string is handed to the shell, which opens it with its registered
        ' handler.
        diagnosis.Start()
    End Sub


End Class
