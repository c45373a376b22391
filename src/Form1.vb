''' <summary>
''' Launches a picked executable as a server process, with command-line switches built from the
''' form's controls. slt_exedir's dialog holds the chosen path in OpenFileDialog1, and Button1
''' starts BackgroundWorker1. Its DoWork reads that path, the three checkboxes and the two text
''' boxes, checks both numbers and then starts the process, so the launch uses whichever file was
''' last picked.
''' </summary>
Public Class Form1

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim filedir As String = OpenFileDialog1.FileName
        Dim gold As Boolean = cb_gold.Checked
        Dim sync As Boolean = cb_sync.Checked
        Dim pvp As Boolean = cb_PVP.Checked

        Dim winStartInfo As New ProcessStartInfo()
        Dim parmGold As String = Nothing
        Dim parmSync As String = Nothing
        Dim parmPvP As String = Nothing
        Dim serverPort As Integer
        Dim serverPlayers As Integer

        ' Each checkbox always yields exactly one switch of a pair, with a leading space so the
        ' pieces join directly.
        If gold = True Then
            parmGold = " -gold"
        Else
            parmGold = " -normal"
        End If

        If sync = True Then
            parmSync = " -sync"
        Else
            parmSync = " -nosync"
        End If

        If pvp = True Then
            parmPvP = " -pvp"
        Else
            parmPvP = " -pve"
        End If

        ' TryParse rejects empty or non-numeric text, and returning ends DoWork with nothing
        ' started; the port is checked only after the player count passes.
        If Integer.TryParse(tb_players.Text, serverPlayers) Then

        Else
            MsgBox("Please enter a number in the Player Count", MsgBoxStyle.OkOnly, "Error")
            Return
        End If

        If Integer.TryParse(tb_port.Text, serverPort) Then

        Else
            MsgBox("Please enter a number in the Port", MsgBoxStyle.OkOnly, "Error")
            Return
        End If

        winStartInfo.FileName = filedir
        ' Port 7777, 8 players, gold checked, the others unchecked gives " -port=7777
        ' -nographics-pei -players:8 -gold -nosync -pve -sv".
        winStartInfo.Arguments = " -port=" & serverPort & " -nographics-pei -players:" & serverPlayers & parmGold & parmSync & parmPvP & " -sv"

        ' A file that cannot be launched, such as the designer default before any pick, shows why.
        Try
            System.Diagnostics.Process.Start(winStartInfo)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub slt_exedir_Click(sender As Object, e As EventArgs) Handles slt_exedir.Click
        OpenFileDialog1.ShowDialog()


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' A second Start while the worker still runs (its Error box open) would throw.
        If Not BackgroundWorker1.IsBusy Then BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub
End Class
