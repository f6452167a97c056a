''' <summary>
''' Copies recorded audio folders from the remote host named in TextBox1 into a local tree under the
''' application's startup folder, by launching pscp.exe over SCP. The load handler sets PathPC,
''' which every copy handler puts at the start of its local destination, so the copies rely on the
''' form having loaded first. Each copy handler builds matching remote and local paths, either from
''' the current date or from text boxes, creates the local folders, then starts one pscp process for
''' Mic1 and one for Mic2 without waiting for either. One handler pings the host and another fetches
''' a single CSV file.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Holds the process ID returned by the latest Shell call; each copy handler overwrites it, so
    ''' after a two-copy handler it refers to the Mic2 process.
    ''' </summary>
    Public Ejecucion As Integer
    Public PathPC As String

    ''' <summary>
    ''' Wraps a value in double quotes after removing any quotes inside it, so a path with spaces
    ''' stays one pscp argument and an embedded quote cannot end it early; a"b becomes "ab".
    ''' </summary>
    Private Function QuoteArg(ByVal value As String) As String
        Return ControlChars.Quote & Replace(value, ControlChars.Quote, "") & ControlChars.Quote
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim Agno As Integer
        Dim Dia As Integer
        Dim Mes As Integer
        Dim Hora As Integer


        ' Each part of DateTime.Now is read separately, so a click exactly at an hour or day
        ' boundary can mix parts from two moments. ToString adds no zero padding: month 3, day 5
        ' yields .../3/5/, and the remote folders must use the same unpadded form.
        Agno = DateTime.Now.Year
        Mes = DateTime.Now.Month
        Dia = DateTime.Now.Day
        Hora = DateTime.Now.Hour

        ' CreateDirectory builds every missing level and does nothing when the folder already
        ' exists, so repeated clicks still work.
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic1/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/")
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic2/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/")
        ' With -r, pscp copies the remote hour folder itself into the local day folder, so remote
        ' Mic1/Y/M/D/H ends up at local Mic1/Y/M/D/H. Shell returns as soon as the process starts,
        ' so the Mic1 and Mic2 copies run at the same time.
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic1/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/" & Hora.ToString) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic1/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/"), AppWinStyle.MaximizedFocus)
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic2/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/" & Hora.ToString) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic2/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/"), AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Agno As Integer
        Dim Dia As Integer
        Dim Mes As Integer

        Agno = DateTime.Now.Year
        Mes = DateTime.Now.Month
        Dia = DateTime.Now.Day

        ' The local folders stop at the month because the recursive copy of the remote day folder
        ' recreates the day level beneath them.
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic1/" & Agno.ToString & "/" & Mes.ToString & "/")
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic2/" & Agno.ToString & "/" & Mes.ToString & "/")
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic1/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic1/" & Agno.ToString & "/" & Mes.ToString & "/"), AppWinStyle.MaximizedFocus)
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic2/" & Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic2/" & Agno.ToString & "/" & Mes.ToString & "/"), AppWinStyle.MaximizedFocus)

    End Sub
    ''' <summary>
    ''' Uses the same path scheme as the date buttons, except that the year and month come from
    ''' TextBox3 and TextBox4 and the copied day folder from TextBox5, each used exactly as typed.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic1/" & TextBox3.Text & "/" & TextBox4.Text & "/")
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic2/" & TextBox3.Text & "/" & TextBox4.Text & "/")
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic1/" & TextBox3.Text & "/" & TextBox4.Text & "/" & TextBox5.Text) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic1/" & TextBox3.Text & "/" & TextBox4.Text & "/"), AppWinStyle.MaximizedFocus)
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic2/" & TextBox3.Text & "/" & TextBox4.Text & "/" & TextBox5.Text) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic2/" & TextBox3.Text & "/" & TextBox4.Text & "/"), AppWinStyle.MaximizedFocus)

    End Sub

    ''' <summary>
    ''' TextBox6 to TextBox8 give the year, month and day, and TextBox9 names the hour folder that
    ''' is copied into the local day folder.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic1/" & TextBox6.Text & "/" & TextBox7.Text & "/" & TextBox8.Text & "/")
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/Mic2/" & TextBox6.Text & "/" & TextBox7.Text & "/" & TextBox8.Text & "/")
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic1/" & TextBox6.Text & "/" & TextBox7.Text & "/" & TextBox8.Text & "/" & TextBox9.Text) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic1/" & TextBox6.Text & "/" & TextBox7.Text & "/" & TextBox8.Text & "/"), AppWinStyle.MaximizedFocus)
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Mic2/" & TextBox6.Text & "/" & TextBox7.Text & "/" & TextBox8.Text & "/" & TextBox9.Text) & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/Mic2/" & TextBox6.Text & "/" & TextBox7.Text & "/" & TextBox8.Text & "/"), AppWinStyle.MaximizedFocus)

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Only the host folder is needed, since Registro.csv is copied straight into it.
        IO.Directory.CreateDirectory(PathPC & "/" & TextBox1.Text & "/")
        Ejecucion = Shell("pscp.exe -P 22 -pw CHANGE_ME -scp -r " & QuoteArg("ubuntu@" & TextBox1.Text & ":/media/UsbDarAudios/Registro.csv") & " " & QuoteArg(PathPC & "/" & TextBox1.Text & "/"), AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim Agno As Integer
        Dim Dia As Integer
        Dim Mes As Integer
        Dim Hora As Integer


        Agno = DateTime.Now.Year
        Mes = DateTime.Now.Month
        Dia = DateTime.Now.Day
        Hora = DateTime.Now.Hour

        ' Label3 shows the date in the same Y/M/D/ form used in folder paths and Label5 shows the
        ' hour; both are set once at load and never refreshed.
        Label3.Text = Agno.ToString & "/" & Mes.ToString & "/" & Dia.ToString & "/"
        Label5.Text = Hora.ToString
        ' PathPC is set only here, so every copy lands beneath the executable's folder; TextBox2
        ' displays it, but edits to TextBox2 are never read back.
        PathPC = Application.StartupPath
        TextBox2.Text = PathPC

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim Responde As Boolean
        ' An empty address, or a name that does not resolve, counts as no response.
        Try
            Responde = TextBox1.Text <> "" AndAlso My.Computer.Network.Ping(TextBox1.Text)
        Catch ex As Exception
            Responde = False
        End Try
        If Responde Then
            MsgBox("DAR o PC con IP" & TextBox1.Text & " Respondiendo correctamente", MsgBoxStyle.Information, "Aviso!")
        Else
            MsgBox("DAR o PC con IP" & TextBox1.Text & " no responde", MsgBoxStyle.Exclamation, "Aviso!")
        End If

    End Sub
End Class
