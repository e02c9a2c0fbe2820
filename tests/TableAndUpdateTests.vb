Imports System.Diagnostics
Imports System.IO
Imports Xunit

''' <summary>RF table upload and SW Update.</summary>
<Collection("App")>
Public Class TableAndUpdateTests

    <Fact>
    Public Sub UploadTableSendsTheFileNumbers()
        Ui(Sub(F)
               ConnectOnCalibrate(F)
               F.cmdHDMOD1_Upload_Table_1.PerformClick()
               Assert.Equal("Done", F.lblMainMSG.Text)
               ' Header 1, 1, 1; row 1: 1, 10, -1; row 70: 70, 10, -70.
               Assert.Equal(852, Len(Device.shexTable))
               ' Each value takes four hex digits, so the header is 12 digits and 70 rows of 12
               ' give the 852 checked above; negatives are 16-bit two's complement, so -1 is FFFF
               ' and -70 (65536 - 70 = 65466) is FFBA.
               Assert.StartsWith("000100010001" & "0001000AFFFF", Device.shexTable)
               Assert.EndsWith("0046000AFFBA", Device.shexTable)
           End Sub)
    End Sub

    <Fact>
    Public Sub MalformedTableLineIsReportedAndNothingSent()
        Ui(Sub(F)
               ConnectOnCalibrate(F)
               Dim strProgramFolder As String = Environment.CurrentDirectory
               Dim Lines() As String = File.ReadAllLines("HDMOD1 Table 2.txt")
               Lines(4) = "Row04 00x4  0020  -004"
               Dim ShortTable() As String = File.ReadAllLines("HDMOD1 Table 3.txt").Take(10).ToArray()
               ' The edited copies go to a temporary folder made the current directory, so the
               ' buttons read them and the original table files stay untouched.
               Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "dvprobe-tables")).FullName
               File.WriteAllLines("HDMOD1 Table 2.txt", Lines)
               File.WriteAllLines("HDMOD1 Table 3.txt", ShortTable)
               Dim D As New Dialog("OK")
               F.cmdHDMOD1_Upload_Table_2.PerformClick()
               ' A table that ends early, without its end marker.
               Dim D3 As New Dialog("OK")
               F.cmdHDMOD1_Upload_Table_3.PerformClick()
               ' The folder is put back before any assertion, so a failing assertion does not
               ' leave later tests reading the broken tables.
               Environment.CurrentDirectory = strProgramFolder
               Assert.Contains("Table Error in line 5: Row04 00x4", D.Seen)
               Assert.Contains("Table Error in line 10: Row09", D3.Seen)
               ' Neither bad table may reach the device, so the log shows no command at all.
               Assert.DoesNotContain("Command to", Log.Text)
           End Sub)
    End Sub

    Private Function Bootloaders() As IEnumerable(Of Process)
        ' Finds running bootloaders by reading each process's command line under /proc, so this
        ' check works only on Linux.
        Return Process.GetProcesses().Where(Function(P) File.Exists("/proc/" & P.Id & "/cmdline") AndAlso
                                                        File.ReadAllText("/proc/" & P.Id & "/cmdline").Contains("Bootloader.exe")).ToList()
    End Function

    <Fact>
    Public Sub SwUpdateDisconnectsAndLaunchesBootloader()
        Ui(Sub(F)
               Connect(F)
               Dim D As New Dialog("OK")
               F.cmdHDMOD1_SWUpdate.PerformClick()
               Assert.Equal("Not Connected", F.lblMainAdapterStatus.Text)
               Assert.StartsWith("SW Update Instructions", F.txtHDMOD1Messages.Text)
           End Sub)
        ' Shell does not wait for the new process to start.
        Assert.True(Threading.SpinWait.SpinUntil(Function() Bootloaders().Any(), 10000))
        ' Killing every bootloader found keeps it from making another test's check for a
        ' bootloader pass.
        For Each P In Bootloaders()
            P.Kill()
            P.WaitForExit()
        Next
    End Sub

    <Fact>
    Public Sub SwUpdateCancelledChangesNothing()
        Ui(Sub(F)
               Connect(F)
               Dim D As New Dialog("Cancel")
               F.cmdHDMOD1_SWUpdate.PerformClick()
               Assert.Contains("You are about to perform a SW update", D.Seen)
               Assert.Equal("Connected", F.lblMainAdapterStatus.Text)
           End Sub)
        ' Waiting three seconds with no bootloader appearing shows that cancelling launched
        ' nothing.
        Assert.False(Threading.SpinWait.SpinUntil(Function() Bootloaders().Any(), 3000))
    End Sub

End Class
