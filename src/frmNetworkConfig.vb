' Edits the network settings held by Form1.f. On load, the current values are copied into labels
' and, except the MAC, into editable boxes. Key handlers let only digits, periods and backspace
' into the address boxes and mark unparsable boxes in g_IPbitfield. Write checks all three boxes
' again, copies the text into Form1.f and calls its writeNetworkConfig. Only if that call succeeds
' does it remove the selected search entry and close.
Imports System.Net

Public Class frmNetworkConfig
    ''' <summary>
    ''' Points at the instance whose Load ran last.
    ''' </summary>
    Public Shared frmConfig As frmNetworkConfig
    Public gIPAddress As System.Net.IPAddress
    ''' <summary>
    ''' One bit per box: &amp;H1 IP, &amp;H2 gateway, &amp;H4 subnet; a set bit means that box did
    ''' not parse, so zero means all are valid.
    ''' </summary>
    Public g_IPbitfield As Byte

    'Declare frm as form, then set frm equal to me for from to handle.  then we can use frm for conrol when evented.

    Private Sub frmNetworkConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmConfig = Me
        Me.TopMost = True
        g_IPbitfield = 0
        lblIP.Text = Form1.f.fillIP
        lblGateway.Text = Form1.f.fillGateway
        lblMAC.Text = Form1.f.fillMAC
        lblNetBIOS.Text = Form1.f.fillNetBios
        lblSubnet.Text = Form1.f.fillNetmask
        txtGateway.Text = Form1.f.fillGateway
        txtIP.Text = Form1.f.fillIP
        txtSubnet.Text = Form1.f.fillNetmask
        txtNetBios.Text = Form1.f.fillNetBios

    End Sub

    Public Function DigitTextKeyPress(ByVal intKeyAscii As Integer) As Boolean
        DigitTextKeyPress = False 'Initialize to false
        'Digits 0 through 9 accepted as well as Backspace and Period
        If (intKeyAscii >= 48) And (intKeyAscii <= 57) Then DigitTextKeyPress = True 'Number
        If (intKeyAscii = 8) Then DigitTextKeyPress = True  'Backspace
        If (intKeyAscii = 46) Then DigitTextKeyPress = True 'Period
    End Function

    Private Sub txtIP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIP.KeyPress

        If (DigitTextKeyPress(Asc(e.KeyChar)) = False) Then
            e.Handled = True  'Throw away key stroke
        End If

        Try
            IPAddress.Parse(txtIP.Text)
            ' Clearing uses the inverse mask, e.g. with IP and subnet both bad (5), a good IP
            ' gives 5 And &HFE = 4.
            g_IPbitfield = g_IPbitfield And &HFE
        Catch ex As Exception
            g_IPbitfield = g_IPbitfield Or &H1
        End Try

    End Sub

    Private Sub txtGateway_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtGateway.KeyPress

        If (DigitTextKeyPress(Asc(e.KeyChar)) = False) Then
            e.Handled = True  'Throw away key stroke
        End If

        Try
            IPAddress.Parse(txtGateway.Text)
            g_IPbitfield = g_IPbitfield And &HFD
        Catch ex As Exception
            g_IPbitfield = g_IPbitfield Or &H2
        End Try

    End Sub

    Private Sub txtSubnet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSubnet.KeyPress
        If (DigitTextKeyPress(Asc(e.KeyChar)) = False) Then
            e.Handled = True  'Throw away key stroke
        End If

        Try
            IPAddress.Parse(txtSubnet.Text)
            g_IPbitfield = g_IPbitfield And &HFB
        Catch ex As Exception
            g_IPbitfield = g_IPbitfield Or &H4
        End Try

    End Sub

    Private Sub btnWrite_Click(sender As Object, e As EventArgs) Handles btnWrite.Click
        Dim writeSuccess As Boolean = False
        Try

            'Check the text as it stands now
            g_IPbitfield = 0
            ' The field is rebuilt from zero, so bits left by the key handlers do not decide the
            ' write.
            Dim testAddress As IPAddress = Nothing
            If Not IPAddress.TryParse(txtIP.Text, testAddress) Then g_IPbitfield = g_IPbitfield Or &H1
            If Not IPAddress.TryParse(txtGateway.Text, testAddress) Then g_IPbitfield = g_IPbitfield Or &H2
            If Not IPAddress.TryParse(txtSubnet.Text, testAddress) Then g_IPbitfield = g_IPbitfield Or &H4

            ' Exit Sub still runs Finally, so invalid input shows the "not written" message.
            If g_IPbitfield <> 0 Then
                Exit Sub
            End If

            '1: Write strings to UDP network structure
            '2: Call function

            Form1.f.fillGateway = txtGateway.Text
            Form1.f.fillIP = txtIP.Text
            Form1.f.fillNetmask = txtSubnet.Text
            Form1.f.fillNetBios = txtNetBios.Text

            ' Form1.f already holds the new text here, even if the write fails.
            If Form1.f.writeNetworkConfig() Then
                writeSuccess = True
            End If

        Catch ex As Exception

        Finally
            ' Exceptions are swallowed by the empty Catch and also end here as a failure.
            If writeSuccess = False Then
                MessageBox.Show("Network Config not written", "error", MessageBoxButtons.OK)
            Else
                Form1.f.lstUDPSearch.Items.Remove(Form1.f.lstUDPSearch.Items(Form1.f.fillSelectedIndex))
                Me.Close()
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Closes without copying anything into Form1.f.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
