Public Class FormTests
    Private Const TwoLiveries As String = "[fltsim.0]" & vbCrLf & "title=A" & vbCrLf & "visual_damage=0" & vbCrLf & vbCrLf &
        "[fltsim.1]" & vbCrLf & "title=B" & vbCrLf & vbCrLf & "[General]" & vbCrLf & "atc_type=A" & vbCrLf
    Private Const OneLivery As String = "[fltsim.0]" & vbCrLf & "title=C" & vbCrLf & "visual_damage=1" & vbCrLf & vbCrLf & "[General]" & vbCrLf

    Private ReadOnly Driver As New FormDriver

    <Fact>
    Public Sub StartListsTheFolderFromFsdIniAndClosingSavesIt()
        Dim fsx As String = FormDriver.MakeSim("Microsoft Flight Simulator X", "simobjects/airplanes", "Alpha", TwoLiveries, "Bravo", OneLivery, "Charlie", Nothing)
        Driver.Run(fsx, Sub()
                            Assert.Equal(40, Driver.Form.Top)
                            Assert.Equal(30, Driver.Form.Left)
                            Assert.Equal({"Alpha", "Bravo", "Charlie"}, Driver.Form.lstACFolders.Items.Cast(Of String).OrderBy(Function(n) n))
                            Assert.Equal("Aircraft Folders: 3" & vbCrLf & "Aircrafts Found: 3", Driver.Form.lblStatus.Text)
                            Driver.Form.Top = 50
                        End Sub)
        Assert.Equal({"50", "30", fsx}, File.ReadAllLines(Driver.IniFile).Select(Function(line) line.Trim()))

        Dim other As String = FormDriver.MakeSim("Sim", "Aircraft", "Delta", OneLivery, "Echo", OneLivery)
        Driver.Run(other, Sub()
                              Assert.Equal(2, Driver.Form.lstACFolders.Items.Count)
                              Assert.Equal("Aircraft Folders: 2" & vbCrLf & "Aircrafts Found: 2", Driver.Form.lblStatus.Text)
                          End Sub)
    End Sub
End Class
