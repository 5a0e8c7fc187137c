Imports System.IO.Ports
Imports zenrovex.My

' The program's adapter code (port search, serial number, requests, processor id) against the
' adapter stand-in that stubs/run.sh starts on ZENROVEX_ADAPTER_PORT.
Public Class AdattatoreTests

    ' Runs azione with the adapter's port and speed in the settings, then puts the old ones back.
    Private Shared Sub ConPorta(porta As String, azione As Action)
        Dim vecchiaPorta = MySettings.Default.seriale_porta
        Dim vecchiaVelocita = MySettings.Default.seriale_velocita
        Try
            MySettings.Default.seriale_porta = porta
            MySettings.Default.seriale_velocita = 38400
            azione()
        Finally
            MySettings.Default.seriale_porta = vecchiaPorta
            MySettings.Default.seriale_velocita = vecchiaVelocita
            MySettings.Default.Save()
        End Try
    End Sub

    <Fact>
    Public Sub Cercaseriale_trova_la_porta_dell_adattatore()
        Dim p = Interfaccia.Porta()
        ' Drops the replies an earlier request sent without reading (power on/off) left on the line.
        Using port As New SerialPort(p, 38400)
            port.Open()
            Threading.Thread.Sleep(300)
            port.DiscardInBuffer()
        End Using
        ConPorta("COM9", Sub()
                             generale.cercaseriale()
                             Assert.Equal(p, MySettings.Default.seriale_porta)
                             Assert.Equal(38400, MySettings.Default.seriale_velocita)
                         End Sub)
    End Sub

    <Fact>
    Public Sub Get_numeroseriale_legge_il_seriale_di_12_caratteri()
        ConPorta(Interfaccia.Porta(), Sub()
                              Dim seriale = generale.get_numeroseriale()
                              Assert.Matches("^[A-Z0-9]{12}$", seriale)
                          End Sub)
    End Sub

    <Fact>
    Public Sub SendObdRequest_riceve_la_risposta_a_riga_e_a_caratteri()
        Using port As New SerialPort(Interfaccia.Porta(), 38400)
            port.ReadTimeout = 2000
            Assert.Contains("61 02 5A", generale.sendObdRequest("2102", port, True, 100, 0))
            Assert.Contains("61 02 5A", generale.sendObdRequest("21 02", port, True, 0, 5))
            port.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CpuId_da_un_identificativo()
        Assert.Matches("^[0-9A-F]{16}(, [0-9A-F]{16})*$", generale.CpuId())
    End Sub
End Class
