Public Class Form1

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The text is converted to a number, incremented and written back, so each counter box
        ' must hold numeric text.
        tbPingSent.Text += 1

        ' This runs on the UI thread, so the form is blocked until a reply arrives or the ping
        ' times out. A host that cannot be resolved, or no network, throws: that counts as a failure.
        Dim replied As Boolean = False
        Try
            replied = My.Computer.Network.Ping(cbHostToPing.Text)
        Catch
        End Try
        If replied Then
            tbPingsReceived.Text += 1
            tbNumConsecutiveFails.Text = 0
        Else
            tbNumConsecutiveFails.Text += 1
            ' Val makes this a numeric comparison, because a plain string comparison would rank
            ' "9" above "10".
            If Val(tbNumConsecutiveFails.Text) > Val(tbMaxConsecutiveFails.Text) Then
                tbMaxConsecutiveFails.Text = tbNumConsecutiveFails.Text
            End If
        End If

    End Sub

    Private Sub btGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btGo.Click

        Dim idx As Integer = -1

        If btGo.Text = "Start" Then

            If cbHostToPing.Text = "" Then
                MsgBox("No host entered. Enter e.g. 8.8.8.8 or www.google.com")
                Exit Sub
            End If

            ' FindStringExact ignores case and returns -1 when the host is absent, so each host
            ' enters the history once.
            idx = cbHostToPing.FindStringExact(cbHostToPing.Text)

            If idx > -1 Then
            Else
                cbHostToPing.Items.Add(cbHostToPing.Text)
            End If

            btGo.Text = "Stop"

            ' Counts reset only on Start, so after Stop the last run's figures stay on screen.
            tbPingsReceived.Text = 0
            tbNumConsecutiveFails.Text = 0
            tbMaxConsecutiveFails.Text = 0
            tbPingSent.Text = 0
            Timer1.Enabled = True
        Else
            btGo.Text = "Start"
            Timer1.Enabled = False
        End If

    End Sub

    Function getGatewayAddress()
        Try
            Dim pNetworkInterfaces = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
            Dim pIpProperties As System.Net.NetworkInformation.IPInterfaceProperties = Nothing
            Dim pIPGateways As System.Net.NetworkInformation.GatewayIPAddressInformationCollection = Nothing
            For Each pInterface In pNetworkInterfaces
                pIpProperties = pInterface.GetIPProperties()
                pIPGateways = pIpProperties.GatewayAddresses()
                For Each pIPGateway In pIPGateways
                    If Not pIPGateway.Address.ToString = "0.0.0.0" Then
                        Return pIPGateway.Address.ToString
                    End If
                Next
            Next
        Catch
        End Try
        ' Reached when no gateway qualifies or the enumeration throws.
        Return "8.8.8.8"
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cbHostToPing.Text = getGatewayAddress()

        Try
            Dim strArr() As String
            ' The relative name resolves against the working directory, and a missing file throws,
            ' which leaves the list holding no history.
            strArr = System.IO.File.ReadAllLines("kping.ini")
            System.Array.Reverse(strArr)
            Me.cbHostToPing.Items.AddRange(strArr)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form1_closing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' With no items the bounds are 0 to -1, which gives an empty array, so an empty file
            ' is written.
            Dim allItems(0 To cbHostToPing.Items.Count() - 1) As String
            cbHostToPing.Items.CopyTo(allItems, 0)
            System.IO.File.WriteAllLines("kping.ini", allItems)
        Catch ex As Exception
            MsgBox("File Error - check permissions")
        End Try
    End Sub

    Private Sub btDelHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btDelHistory.Click
        ' The list is cleared first, so even if the delete fails, the next close overwrites the
        ' file with no entries.
        cbHostToPing.Items.Clear()

        Dim FILE_NAME As String = "kping.ini"

        If System.IO.File.Exists(FILE_NAME) = True Then
            Try
                System.IO.File.Delete(FILE_NAME)
            Catch ex As Exception
                MsgBox("File Error - check permissions")
            End Try
        End If
    End Sub

End Class
