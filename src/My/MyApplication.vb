' On application shutdown, writes the height value held by Form1 to the registry, and shows an
' error box if the write fails.
Namespace My
    Partial Friend Class MyApplication

        Public Sub Me_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

            Try
                ' SetValue creates the key if it is missing; DWord storage means AppHeight must
                ' fit a 32-bit integer.
                My.Computer.Registry.SetValue(Form1.AppRegPath, Form1.AppRegHeight, Form1.AppHeight, Microsoft.Win32.RegistryValueKind.DWord)
            Catch
                ' The message names the full key path plus the value name that could not be
                ' written.
                MessageBox.Show("ERROR:" & Environment.NewLine & Environment.NewLine & "can't create Registry Key: " & Environment.NewLine & Form1.AppRegPath & "\" & Form1.AppRegHeight,Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End Sub

    End Class
End Namespace
