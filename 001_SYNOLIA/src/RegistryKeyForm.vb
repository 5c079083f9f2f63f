' Loads a stored license key from the local machine registry into a masked text box and
' revalidates it on every edit to toggle the save button and a label. It writes the key back only
' when it validates. Registry errors are caught and ignored in both directions.
Imports System.Windows.Forms

''' <summary>
''' Edits the "srs" value under HKLM Software\GarneDex. DialogResult becomes OK only after a save
''' succeeds.
''' </summary>
Friend Class RegistryKeyForm

    Dim product_key_registry As Microsoft.Win32.RegistryKey
    Dim software_key As String

    Dim process_key As Activation.KeyValidator = New Activation.KeyValidator()

    Private Sub RegistryKeyForm_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Try

            ' Opened read-only. If the subkey is absent, GetValue throws and the catch leaves the
            ' box unchanged.
            product_key_registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\GarneDex", False)

            software_key = product_key_registry.GetValue("srs")

            product_key_registry.Close()

            KryptonMaskedTextBox1.Text = software_key


        Catch ex As Exception

        End Try

    End Sub

    Private Sub KryptonMaskedTextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles KryptonMaskedTextBox1.TextChanged

        Dim ky_class As Activation.LicenseKind
        Dim len As Byte
        Dim gen As Integer
        Dim srly As Integer
        Dim expiry As Date

        ' Save is enabled for a valid key of length 2 or more. A Basic key qualifies only when its
        ' length is exactly 2.
        If (process_key.TryValidate(KryptonMaskedTextBox1.Text, ky_class, gen, srly, expiry, len) = True) And (len >= 2) Then

            If (ky_class = Activation.LicenseKind.Basic) And Not (len = 2) Then

                KryptonButton2.Enabled = False
                KryptonWrapLabel2.Visible = False


            Else

                KryptonButton2.Enabled = True
                KryptonWrapLabel2.Visible = True

            End If

        Else

            KryptonButton2.Enabled = False
            KryptonWrapLabel2.Visible = False

        End If


    End Sub

    Private Sub KryptonButton2_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton2.Click

        software_key = KryptonMaskedTextBox1.Text

        Dim ky_class As Activation.LicenseKind
        Dim len As Byte
        Dim gen As Integer
        Dim srly As Integer
        Dim expiry As Date


        ' Saving checks only TryValidate, not the length and kind conditions the text-change
        ' handler applies.
        If (process_key.TryValidate(software_key, ky_class, gen, srly, expiry, len) = True) Then


            Try

                ' If the writable open or write throws, the error is swallowed and DialogResult
                ' stays unset, so the form does not close as OK.
                product_key_registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\GarneDex", True)

                product_key_registry.SetValue("srs", software_key)

                product_key_registry.Close()

                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Catch ex As Exception

            End Try

        End If



    End Sub

    Private Sub KryptonButton3_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton3.Click

        Dim ky_class As Activation.LicenseKind
        Dim len As Byte
        Dim gen As Integer
        Dim srly As Integer
        Dim expiry As Date
        Dim res As MsgBoxResult

        ' Asks for confirmation only when the current text is a valid non-Basic key of length 2 or
        ' more. Answering anything but Yes keeps the text.
        If (process_key.TryValidate(KryptonMaskedTextBox1.Text, ky_class, gen, srly, expiry, len) = True) And (len >= 2) And Not (ky_class = Activation.LicenseKind.Basic) Then

            res = MsgBox("Please note that this will remove your product support. To re-establish your GarneDex support you should first contact GarneDex sales.", vbYesNo, "Software Key Protection")

            If (res <> MsgBoxResult.Yes) Then Exit Sub

        End If

        ' Setting the text raises TextChanged, which re-evaluates the save button for the
        ' placeholder.
        KryptonMaskedTextBox1.Text = "LLLLL-LLLL-LLLL-LLLL-LLLL"


    End Sub


End Class
