' When the open option is checked, this handler confirms that the log will be discarded, then
' clears the input box, every chart series and the data tables. It then loads a user-chosen text
' file line by line. Each line not starting with an apostrophe is echoed into the log box with a
' prefix and split into fields that fill dt_alt, dt_pre and dt_acc. dt_vel and dt_vel_acc stay
' empty. Afterwards the selection always returns to RadioButton1.
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form

    'FILE OPEN
    Private Sub RadioButton_OPEN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_OPEN.CheckedChanged
        ' The event also fires on uncheck, including when the handler itself resets RadioButton1,
        ' so work only happens while checked.
        If RadioButton_OPEN.Checked = True Then

            ' Cancel restores the previous option before anything is cleared.
            If MsgBox("DATA IN LOG BOX WILL BE LOST", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical, "MESSAGE") = MsgBoxResult.Cancel Then
                RadioButton1.Checked = True
                Exit Sub
            Else
                TextBox_INPUT.Clear()
                Chart_ACC.Series("ACC").Points.Clear()
                Chart_PRE.Series("PRE").Points.Clear()
                Chart_ALT.Series("ALT").Points.Clear()
                Chart_VEL.Series("VEL").Points.Clear()
                Chart_VEL.Series("VEL_ACC").Points.Clear()
                dt_acc.Clear()
                dt_pre.Clear()
                dt_alt.Clear()
                dt_vel.Clear()
                dt_vel_acc.Clear()
            End If
            OpenFileDialog1.Title = "Please Select a File"
            OpenFileDialog1.InitialDirectory = System.IO.Directory.GetCurrentDirectory()
            OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"


            Try
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    ' The file is read once in full only to count lines for the progress display,
                    ' then read again below.
                    lineCount = System.IO.File.ReadAllLines(OpenFileDialog1.FileName).Length
                    TextBox_Progress.Text = "0 %"
                    TextBox_Progress.Visible = True
                    lineCounter = 0


                    OpenString = ""

                    Using objReader As New System.IO.StreamReader(OpenFileDialog1.FileName)
                        ' The seed starts with an apostrophe so the first pass skips parsing and
                        ' just reads line one; the loop stops at the first empty line or at end of
                        ' file, because a Nothing from ReadLine equals "" in VB.
                        line = "''''"

                        Do While line <> ""

                            System.Windows.Forms.Application.DoEvents()

                            If Microsoft.VisualBasic.Left(line, 1) <> "'" Then

                                OpenString = OpenString & "'R: D;" & line & Chr(13) & Chr(10)

                                CH = line.Split(StringSeparators, StringSplitOptions.None)

                                ' Each data line needs at least seven separated fields; field 0 is
                                ' never used, and a shorter line throws into the Catch, which
                                ' Using leaves with the reader closed.
                                dt_alt.Rows.Add(CH(1), CH(2), CH(5), CH(6))
                                dt_pre.Rows.Add(CH(1), CH(3))
                                dt_acc.Rows.Add(CH(1), CH(4))

                                line = objReader.ReadLine

                            Else
                                line = objReader.ReadLine
                            End If

                            'progress bar
                            If lineCounter Mod Math.Round(lineCount / 100, 0) = 0 Then
                                ' With 500 lines the step rounds to 5, so pass 250 shows "50 %";
                                ' every pass counts, skipped lines included.
                                TextBox_Progress.Text = (lineCounter / Math.Round(lineCount / 100, 0)).ToString & " %"
                            End If
                            lineCounter = lineCounter + 1

                        Loop

                    End Using
                    TextBox_Progress.Visible = False

                    ' The log box is filled once after the loop rather than per line.
                    TextBox_INPUT.AppendText(OpenString)

                End If

            Catch ex As Exception
                ' Rows added before the failing line stay in the tables.
                MsgBox("CAN NOT OPEN THE FILE." & vbCrLf & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "ERROR")
            End Try

            RadioButton1.Checked = True


        End If
    End Sub

End Class
