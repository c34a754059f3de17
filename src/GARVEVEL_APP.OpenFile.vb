' Loads a saved text log back into the form when the open option is selected. After a confirmation
' it clears the log box, the five charts and their data tables. It then reads the chosen file line
' by line, rebuilds the log text and fills four tables from the split fields. A percentage shows
' progress while reading, and a reading error closes the reader before it is reported.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO.Ports
Imports System.IO
Partial Public Class GARVEVEL_APP
    Inherits System.Windows.Forms.Form


    Private Sub RadioButton_OPEN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_OPEN.CheckedChanged
        Try

        If RadioButton_OPEN.Checked Then
            'CONFIRMAR ANTES DE CERRAR
            If MsgBox("DATA IN LOG BOX WILL BE LOST", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "MESSAGE") = MsgBoxResult.Cancel Then
                ' Cancelling moves the selection back to RadioButton1, so nothing is cleared.
                RadioButton1.Checked = True : Exit Sub
            End If

            TextBox_INPUT.Clear()                                                   'BORRAR DATOS ANTERIORES
            Chart_ACC.Series("ACC").Points.Clear()
            Chart_PRE.Series("PRE").Points.Clear()
            Chart_ALT.Series("ALT").Points.Clear()
            Chart_VEL.Series("VEL").Points.Clear()
            Chart_TMP.Series("TMP").Points.Clear()

            dt_acc.Clear()
            dt_pre.Clear()
            dt_alt.Clear()
            dt_vel.Clear()
            dt_tmp.Clear()

            'ABRIR
            OpenFileDialog1.Title = "Please Select a File"
            OpenFileDialog1.InitialDirectory = Directory.GetCurrentDirectory
            OpenFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"

            ' Declared before the Try, so that the Catch can close a file left open by an error.
            Dim objReader As System.IO.StreamReader = Nothing
            Try
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    'OBTIENE NUMERO DE TOTAL DE LINEAS PARA BARRA DE PROGRESO
                    lineCount = File.ReadAllLines(OpenFileDialog1.FileName).Length
                    TextBox_Progress.Text = "0 %"
                    TextBox_Progress.Visible = True
                    lineCounter = 0

                    OpenString = ""
                    objReader = New System.IO.StreamReader(OpenFileDialog1.FileName)
                    ' The seed starts with an apostrophe, so the first pass is treated as a
                    ' skipped line and only reads the first real line; because it is not empty,
                    ' the loop starts.
                    line = "''''"

                    ' ReadLine returns Nothing at end of file, which VB compares equal to "", so
                    ' reading stops at end of file or at the first blank line.
                    Do Until line = ""
                        Application.DoEvents()
                        If Strings.Left(line, 1) <> "'" Then 'LAS LINEAS QUE COMIENZAN CON ' NO SON PROCESADAS
                            ' Each accepted line gets the "'R: D;" prefix and a CRLF, and the text
                            ' is shown only after the whole file is read.
                            OpenString = OpenString & "'R: D;" & line & Chr(13) & Chr(10)

                            CH = line.Split(StringSeparators, StringSplitOptions.None)


                            ' Field 1 is the first column of every table, and a line needs at
                            ' least 14 fields, otherwise the index error goes to the Catch below.
                            dt_alt.Rows.Add({CH(1), CH(2), CH(10), CH(11), CH(12), CH(13)})
                            dt_pre.Rows.Add({CH(1), CH(3)})
                            dt_acc.Rows.Add({CH(1), CH(4)})
                            dt_tmp.Rows.Add({CH(1), CH(5)})

                            line = objReader.ReadLine()

                        Else
                            line = objReader.ReadLine()

                        End If
                        ' Progress updates every Round(lineCount/100) passes; with 1000 lines the
                        ' step is 10, so pass 250 shows "25 %".
                        If lineCounter Mod Math.Round(lineCount / 100, 0) = 0 Then
                            TextBox_Progress.Text = (lineCounter / Math.Round(lineCount / 100, 0)).ToString & " %"
                        End If
                        lineCounter = lineCounter + 1
                    Loop

                    objReader.Close()
                    TextBox_Progress.Visible = False

                    TextBox_INPUT.AppendText(OpenString)
                End If
            Catch ex As Exception
                If objReader IsNot Nothing Then objReader.Close()
                TextBox_Progress.Visible = False
                MsgBox("CAN NOT OPEN THE FILE." & vbNewLine & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.OkOnly, "ERROR")
            End Try

            ' The selection moves to RadioButton1 whether the file was read, the dialog was
            ' cancelled or reading failed.
            RadioButton1.Checked = True

        End If
        Catch ex As Exception

            MsgBox(ex.Message)

        End Try
    End Sub

End Class
