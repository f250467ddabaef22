Public Class RecMsg

    ''' <summary>
    ''' The record buttons of frmMain put the message number into usboutBuf(2) before they open
    ''' this dialog. It is kept here, because the main form stays usable while the dialog is open.
    ''' </summary>
    Private MsgNumber As Byte

    Private Sub RecMsg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MsgNumber = usboutBuf(2)
        lblMsg.Text = "Message " & MsgNumber
    End Sub

    Private Sub cmdRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRecord.Click
        usboutBuf(0) = 96            'record the message
        usboutBuf(2) = MsgNumber
        frmMain.DoUSBWrite()
        frmMain.DoUSBRead()
        cmdRecord.Enabled = False
        cmdStop.Enabled = True
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        usboutBuf(0) = 0             'stop recording
        frmMain.DoUSBWrite()
        frmMain.DoUSBRead()
        Me.Close()
    End Sub

End Class
