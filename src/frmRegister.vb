''' <summary>
''' Registration dialog that reads name, company and key code into shared fields and checks them
''' with shared routines. On a pass it saves the license and user name and calls Main. Closing the
''' dialog shows frmNewStartup again.
''' </summary>
Public Class frmRegister

    Private Sub frmRegister_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        frmNewStartup.Show()

    End Sub

    Private Sub frmDataInput_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Centres this form over frmNewStartup. With a startup Top of 100 and Height of 400, and
        ' this Height 200, Top becomes 100 + 200 - 100 = 200.
        Me.Top = frmNewStartup.Top + (frmNewStartup.Height / 2) - (Me.Height / 2)
        Me.Left = frmNewStartup.Left + (frmNewStartup.Width / 2) - (Me.Width / 2)


    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' MakeKeyCode and Check read these trimmed fields, and Check sets KeyCodePass.
        Namee = Trim((TextBox1.Text))
        Company = Trim((TextBox2.Text))
        InputKeyCode = Trim((TextBox3.Text))
        Dim N As Integer
        ' Any "5" in the first seven characters of the name becomes "_". For shorter names, Mid
        ' past the end returns "", so nothing changes there.
        For N = 1 To 7
            If Mid(Namee, N, 1) = "5" Then Mid(Namee, N, 1) = "_"
        Next N


        MakeKeyCode()
        Check()
        ' A failed check reloads the stored license so the shared fields go back to their saved
        ' values.
        If KeyCodePass = "yes" Then
            SaveNormalLicense()
            SaveUserName()
            CheckForNormalLicFile()
            Main()
        Else
            LoadNormalLicense()
            MsgBox("Please make sure that all three entries match your registration information exactly. Maintenance subscribers who haven't received an updated key code for this version please send an email to support@vendor-support.example.")
        End If

    End Sub

    Private Sub frmRegister_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' The order page opens in the browser with a fixed query string, and only when IsOnline is
        ' set.
        If IsOnline Then
            A = "Currency=US Dollars&Product=Cyvibex-Pro 12.1&Tag=Pricing&Opt1=checked&Opt2=-&Opt3=-&Price1=283.00&" &
            "Price2=242.00&Price3=205.00&Price4=66.00&Unit_Price=283.00&Sub_Total=283.00&Total=283.00&" &
            "Sub_Total2=0.00&MaintPrice1=56.00&Qty=1&Shipping=0.00&CDSubTotal=0.00&FlashSubTotal=0.00&" &
            "MaintSubTotal=0.00&CDPrice=80.00&FlashPrice=66.00"
            System.Diagnostics.Process.Start("https://shop.vendor-support.example/cgi-bin/OrderDetails.pl?" & A)
        End If
    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        ' This returns to startup, and the FormClosing handler shows frmNewStartup again.
        frmNewStartup.Show()
        Me.Close()
    End Sub

End Class
