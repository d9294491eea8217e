Imports System.IO

Partial Public Class MainForm
    Inherits Form

    Function CheckProtocol()
        Dim ext As String
        Try
            ' The extension is taken before any expansion or swapping below, so every extension
            ' test at the end sees the target as the user typed it.
            ext = Path.GetExtension(textBox3.Text)
        Catch
        End Try

        If textBox3.Text.Contains("%") Then

            Try
                ' Only the first token is expanded: "%WINDIR%\explorer.exe" splits into "",
                ' "WINDIR", "\explorer.exe", and Pieces(1) is "WINDIR".
                Dim Pieces = Split(textBox3.Text, "%")
                Dim VariableValue As String = System.Environment.GetEnvironmentVariable(Pieces(1))
                ' An unset variable gives Nothing, which VB compares equal to "", so the text
                ' stays as typed.
                If VariableValue = "" Then
                Else
                    textBox3.Text = textBox3.Text.Replace("%" & Pieces(1) & "%", VariableValue)
                End If
            Catch
            End Try
        End If

        If textBox6.Text.Contains("%") Then

            Try
                Dim Pieces = Split(textBox6.Text, "%")
                Dim VariableValue As String = System.Environment.GetEnvironmentVariable(Pieces(1))
                If VariableValue = "" Then
                Else
                    textBox6.Text = textBox6.Text.Replace("%" & Pieces(1) & "%", VariableValue)
                End If
            Catch
            End Try
        End If

        ' Runs after expansion, so "%WINDIR%\explorer.exe" also matches here.
        If textBox3.Text.ToLower.Contains("\explorer.exe") Then
            Try
                checkBox2.Checked = False
                checkBox3.Checked = False
                checkBox4.Checked = False
                checkBox5.Checked = False

            Catch
            End Try

        End If

        ' Virgoletta.Text is removed here so that the document blocks below start from bare text
        ' and wrap it only once.
        If textBox3.Text.Contains(Virgoletta.Text) Then
            Try
                textBox3.Text = textBox3.Text.Replace(Virgoletta.Text, "")

            Catch
            End Try
        End If

        ' Only checkBox3 and checkBox4 are cleared, and checkBox5 stays set.
        If checkBox5.Checked = True Then
            Try
                checkBox3.Checked = False
                checkBox4.Checked = False
            Catch
            End Try

        End If

        If textBox3.Text.ToLower.Contains("valledor app launcher.exe") Then
            Try
                checkBox2.Checked = False
                checkBox3.Checked = False
                checkBox4.Checked = False
                ' This is the only branch that turns checkBox5 on; the other target kinds turn all
                ' four boxes off.
                checkBox5.Checked = True

            Catch
            End Try
        End If

        If textBox3.Text.ToLower.Contains("shell:") Then
            Try
                ' ToLower applies to the whole text, so the entire target ends up lowercase, not
                ' just the prefix.
                textBox3.Text = textBox3.Text.ToLower.Replace("shell:", "shell:")
                checkBox2.Checked = False
                checkBox3.Checked = False
                checkBox4.Checked = False
                checkBox5.Checked = False

            Catch
            End Try
        End If

        If textBox3.Text.ToLower.Contains("www.") Then
            Try
                textBox3.Text = System.Text.RegularExpressions.Regex.Replace(textBox3.Text, "www\.", "www.", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                checkBox2.Checked = False
                checkBox3.Checked = False
                checkBox4.Checked = False
                checkBox5.Checked = False

            Catch
            End Try
        End If

        If textBox3.Text.ToLower.Contains("http:") Then
            Try
                textBox3.Text = System.Text.RegularExpressions.Regex.Replace(textBox3.Text, "http:", "http:", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                checkBox2.Checked = False
                checkBox3.Checked = False
                checkBox4.Checked = False
                checkBox5.Checked = False

            Catch
            End Try
        End If

        If textBox3.Text.ToLower.Contains("https:") Then
            Try
                textBox3.Text = System.Text.RegularExpressions.Regex.Replace(textBox3.Text, "https:", "https:", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                checkBox2.Checked = False
                checkBox3.Checked = False
                checkBox4.Checked = False
                checkBox5.Checked = False

            Catch
            End Try
        End If

        If textBox3.Text.ToLower.Contains("steam://") Then
            Dim STEAMPATH As String = Get_Protocol_Program_Path("steam")
            If STEAMPATH = "" Then
            Else
                textBox6.Text = textBox3.Text
                textBox3.Text = STEAMPATH
            End If
        End If

        Try

            ' The four extension lists below do not overlap, and ext is not recomputed after
            ' textBox3 changes. So at most one block swaps the target.
            If [In](ext, ".docx", ".docm", ".dotx", ".dotm", ".doc") Then

                Dim APP_WDC As String = getApplicationForExtension(ext)

                If APP_WDC = "" Then
                Else

                    ' A path such as "C:\My Docs\a.docx" is wrapped in Virgoletta.Text so it
                    ' reaches the application as one argument; a path without spaces is passed
                    ' bare.
                    If textBox3.Text.Contains(" ") Then
                        textBox6.Text = Virgoletta.Text + textBox3.Text + Virgoletta.Text
                    Else
                        textBox6.Text = textBox3.Text
                    End If

                    ' Set only after textBox6 has taken the document path, because the original
                    ' path is read from textBox3.
                    textBox3.Text = APP_WDC

                End If

            End If
        Catch
        End Try

        Try
            If [In](ext, ".xl", ".xlsx", ".xlsm", ".xlsb", ".xlam", ".xltx", ".xltm", ".xls", ".xlt", ".xla", ".xlm", ".xlw", ".odc", ".ods") Then

                Dim APP_XLS As String = getApplicationForExtension(ext)

                ' As with the Word types, nothing moves when no associated application is found,
                ' so the document stays as the target.
                If APP_XLS = "" Then
                Else

                    If textBox3.Text.Contains(" ") Then
                        textBox6.Text = Virgoletta.Text + textBox3.Text + Virgoletta.Text
                    Else
                        textBox6.Text = textBox3.Text
                    End If

                    textBox3.Text = APP_XLS

                End If

            End If
        Catch
        End Try

        Try
            ' Same swap as above, for Access file types.
            If [In](ext, ".accdb", ".mdb", ".adp", ".mda", ".accda", ".mde", ".accde", ".ade") Then

                Dim APP_ACS As String = getApplicationForExtension(ext)

                If APP_ACS = "" Then
                Else

                    If textBox3.Text.Contains(" ") Then
                        textBox6.Text = Virgoletta.Text + textBox3.Text + Virgoletta.Text
                    Else
                        textBox6.Text = textBox3.Text
                    End If

                    textBox3.Text = APP_ACS

                End If

            End If
        Catch
        End Try
        Try
            ' Same swap as above, for PowerPoint and OpenDocument presentation types.
            If [In](ext, ".pptx", ".ppt", ".pptm", ".ppsx", ".pps", ".ppsm", ".potx", ".pot", ".potm", ".odp") Then

                Dim APP_PPT As String = getApplicationForExtension(ext)

                If APP_PPT = "" Then
                Else

                    If textBox3.Text.Contains(" ") Then
                        textBox6.Text = Virgoletta.Text + textBox3.Text + Virgoletta.Text
                    Else
                        textBox6.Text = textBox3.Text
                    End If

                    textBox3.Text = APP_PPT

                End If

            End If
        Catch
        End Try

    End Function

End Class
