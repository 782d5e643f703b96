' A dialog for editing the serial communication settings held in gSetComm: on load it fills the
' combo boxes with fixed option lists and the system's port names, then selects the saved entries.
' Baud rate, data bits, stop bits, parity and flow control are stored as combo indexes rather than
' literal values. OK writes the choices back before closing, while Cancel closes without writing.
' The port list is refreshed each time its combo gains focus.
Imports System.IO.Ports

Public Class frmSetCom

    Private prvIntPortNum As Integer
    Private prvStrPortName As String


    Private Sub frmSetCom_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' A cached count of 0 makes the first SetPortList call rebuild the list whenever any port
        ' is present.
        prvIntPortNum = 0
        prvStrPortName = ""

        ' Initialize must run first, because IniSetting sets SelectedIndex, and that needs the
        ' items to exist.
        Initialize()
        IniSetting()

    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        SettingData()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cmbPortNum_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPortNum.SelectedIndexChanged

        ' The name is kept so SetPortList can put it back after clearing and rebuilding the items.
        prvStrPortName = cmbPortNum.SelectedItem.ToString()

    End Sub

    Private Sub cmbPortNum_GotFocus(sender As Object, e As EventArgs) Handles cmbPortNum.GotFocus

        SetPortList()

    End Sub

    Private Sub Initialize()

        ' ポートリストの作成
        cmbPortNum.Items.Clear()
        SetPortList()

        ' 通信速度の作成
        cmbBaudNum.Items.Clear()
        ' Item order is the saved meaning: gSetComm.BaudRate 5 selects index 5, which is "9600".
        cmbBaudNum.Items.Add("300")
        cmbBaudNum.Items.Add("600")
        cmbBaudNum.Items.Add("1200")
        cmbBaudNum.Items.Add("2400")
        cmbBaudNum.Items.Add("4800")
        cmbBaudNum.Items.Add("9600")
        cmbBaudNum.Items.Add("19200")
        cmbBaudNum.Items.Add("38400")
        cmbBaudNum.Items.Add("57600")
        cmbBaudNum.Items.Add("115200")

        'データビットの作成
        cmbDataBit.Items.Clear()
        cmbDataBit.Items.Add("7")
        cmbDataBit.Items.Add("8")

        'ストップビットの作成
        cmbStopBit.Items.Clear()
        cmbStopBit.Items.Add("1")
        cmbStopBit.Items.Add("1.5")
        cmbStopBit.Items.Add("2")

        'パリティの作成
        cmbParity.Items.Clear()
        cmbParity.Items.Add("なし")
        cmbParity.Items.Add("Even")
        cmbParity.Items.Add("Odd")

        'フロー制御
        cmbFlowCtrl.Items.Clear()
        cmbFlowCtrl.Items.Add("なし")
        cmbFlowCtrl.Items.Add("RTS/CTS")
        cmbFlowCtrl.Items.Add("XON/XOFF")

    End Sub


    Private Sub IniSetting()

        ' The port is set as text, so a saved name shows even when it is not in the list.
        cmbPortNum.Text = mdlGlobalSet.gSetComm.PortNum

        cmbBaudNum.SelectedIndex = CInt(gSetComm.BaudRate)
        cmbDataBit.SelectedIndex = CInt(gSetComm.DataBit)
        cmbStopBit.SelectedIndex = CInt(gSetComm.StopBit)
        cmbParity.SelectedIndex = CInt(gSetComm.ParityNum)
        cmbFlowCtrl.SelectedIndex = CInt(gSetComm.FlowCtrl)

    End Sub

    Private Sub SettingData()

        gSetComm.PortNum = cmbPortNum.Text

        gSetComm.BaudRate = CUInt(cmbBaudNum.SelectedIndex)
        gSetComm.DataBit = CUInt(cmbDataBit.SelectedIndex)
        gSetComm.StopBit = CUInt(cmbStopBit.SelectedIndex)
        gSetComm.ParityNum = CUInt(cmbParity.SelectedIndex)
        gSetComm.FlowCtrl = CUInt(cmbFlowCtrl.SelectedIndex)

    End Sub

    Private Sub SetPortList()

        Dim aryCurrentPort As String()
        Dim i As Integer

        aryCurrentPort = SerialPort.GetPortNames()

        ' The list is rebuilt only when the number of reported ports differs from the cached
        ' count.
        If aryCurrentPort.Length <> prvIntPortNum Then
            cmbPortNum.Items.Clear()
            For i = 0 To aryCurrentPort.Length - 1
                ' A name whose last character is not a digit loses that character, so "COM3x" is
                ' listed as "COM3".
                If IsNumeric(aryCurrentPort(i).Substring(aryCurrentPort(i).Length - 1)) Then
                    cmbPortNum.Items.Add(aryCurrentPort(i))
                Else
                    cmbPortNum.Items.Add(aryCurrentPort(i).Substring(0, aryCurrentPort(i).Length - 1))
                End If
            Next
            ' Clearing the items drops the shown text, so the remembered name is restored here.
            If Not (String.IsNullOrEmpty(prvStrPortName)) Then
                cmbPortNum.Text = prvStrPortName
            End If
            prvIntPortNum = aryCurrentPort.Length
        End If
    End Sub

End Class
