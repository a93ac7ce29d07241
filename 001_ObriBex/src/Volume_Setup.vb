''' <summary>
''' The audio setup: the recording device the students' recordings are made with, and its input
''' level. It writes them to MWA_vol.ini [Volume] beside the program, where the setup's close
''' and checklist and IxdaNo's start read them: InputVol (the level, 0 to 100), DeviceMic (the
''' device's product name) and VolWindowName (the title of the system's sound window, in which
''' IxdaNo asks the user to make DeviceMic the default device).
''' </summary>
Public Class Volume_Setup

    ''' <summary>
    ''' The texts of this form, from its own table in the program's text file, in the current
    ''' language. Id 94 is the Close caption.
    ''' </summary>
    Public Function GetVolText(ByVal TextID As Integer) As String
        Return GetText(TextID, 2, False)
    End Function

    ''' <summary>
    ''' Puts the texts of the current language on the form. SetupMDC calls it at its start; the
    ''' form calls it again each time it opens, so a language chosen since then is followed.
    ''' </summary>
    Public Sub LoadXML()
        Me.Text = GetVolText(1)
        Label_Device.Text = GetVolText(2)
        Label_InputVol.Text = GetVolText(3)
        Button_Save.Text = GetVolText(4)
        Button_Close.Text = GetVolText(94)
    End Sub

    Private Sub Volume_Setup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VolIni As New IniFile(Application.StartupPath & "\MWA_vol.ini")
        Dim DeviceMic As String
        Dim InputVol As String
        LoadXML()
        ComboBox_Device.Items.Clear()
        For i As Integer = 0 To NAudio.Wave.WaveIn.DeviceCount - 1
            ComboBox_Device.Items.Add(NAudio.Wave.WaveIn.GetCapabilities(i).ProductName)
        Next
        If ComboBox_Device.Items.Count = 0 Then
            ' Without a recording device there is nothing to set, and nothing is saved.
            Button_Save.Enabled = False
            ShowRequest(GetVolText(6), "&OK", "", "", False, 0)
            Exit Sub
        End If
        ' A setup saved before is shown again: its device, if it is still there, and its level.
        ' Otherwise the first device (the system's default one) is offered.
        DeviceMic = VolIni.GetString("Volume", "DeviceMic", Nothing)
        If DeviceMic <> Nothing AndAlso ComboBox_Device.Items.Contains(DeviceMic) Then
            ComboBox_Device.SelectedItem = DeviceMic
        Else
            ComboBox_Device.SelectedIndex = 0
        End If
        InputVol = VolIni.GetString("Volume", "InputVol", Nothing)
        If IsNumeric(InputVol) Then
            If CInt(InputVol) >= TrackBar_InputVol.Minimum And CInt(InputVol) <= TrackBar_InputVol.Maximum Then
                TrackBar_InputVol.Value = CInt(InputVol)
            End If
        End If
    End Sub

    Private Sub Button_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.Click
        Dim VolFile As String = Application.StartupPath & "\MWA_vol.ini"
        ' A file copied from the main PC may be read-only, and a read-only file can't be written.
        If IO.File.Exists(VolFile) Then
            IO.File.SetAttributes(VolFile, IO.FileAttributes.Normal)
        End If
        Dim VolIni As New IniFile(VolFile)
        VolIni.WriteString("Volume", "InputVol", CStr(TrackBar_InputVol.Value))
        VolIni.WriteString("Volume", "DeviceMic", CStr(ComboBox_Device.SelectedItem))
        VolIni.WriteString("Volume", "VolWindowName", GetVolText(5))
        Me.Close()
    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click
        Me.Close()
    End Sub
End Class
