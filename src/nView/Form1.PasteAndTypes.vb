' Handles multi-line clipboard pastes into the 36 numbered name and set text boxes on Panel10Test.
' Lines are placed starting at the focused box and continuing down. Pasted names also update the
' matching data row through Change10TestVar and may rebuild the list. Set boxes only get their
' text changed. The form also declares a theme enum, record structures for test entries and
' columns, and the handler that toggles lag-time adjustment.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the focused box was found and at least one clipboard line was
    ''' consumed.
    ''' </summary>
    Private Function MyPasteEventBasicView() As Boolean
        Dim bIsClipboardGridDataProcessed As Boolean = False
        If Clipboard.ContainsText Then

            ' Text without a line break yields one element and returns False here. For example,
            ' "a\r\nb\r\n" splits into "a", "b" and a final empty element.
            Dim ClipText() As String = Split(Clipboard.GetText, vbCrLf)
            Dim nTexts As Integer = ClipText.Length 'There is always one element more than "vbcrlf" pairs in the string
            If (nTexts < 2) Then Return False

            Dim nTextsIndex As Integer = 0
            Dim txtThisControl As Control = Me.ActiveControl

            ' Only the type of the focused control is compared with n10TestName0, so any focused
            ' TextBox gets this far. The name match below decides which box starts the paste.
            If (txtThisControl.GetType.ToString = n10TestName0.GetType.ToString) Then
                For i As Integer = 0 To 35
                    Try

                        Dim txt As TextBox = Me.Panel10Test.Controls("n10TestName" & i)
                        If (txt.Name = txtThisControl.Name) Then
                            If nTextsIndex >= nTexts Then Continue For
                            If Not String.IsNullOrEmpty(ClipText(nTextsIndex)) Then
                                ' The focused box keeps its trimmed text and has the first line
                                ' appended. Later boxes are overwritten.
                                txt.Text = txt.Text.Trim & ClipText(nTextsIndex) 'Concatenate
                                Dim thisRow As DataRow = Me.GetRowFromIndex(i)
                                Me.Change10TestVar(thisRow, txt.Text)
                            End If
                            ' Each line is consumed even when it is empty, so a blank line leaves
                            ' that box unchanged. With box 3 holding "ab " and "x\r\ny\r\n"
                            ' pasted, box 3 becomes "abx" and box 4 becomes "y". Box 5 is skipped
                            ' by the empty element, and box 6 exits the loop.
                            nTextsIndex += 1
                            bIsClipboardGridDataProcessed = True
                        ElseIf bIsClipboardGridDataProcessed Then
                            If nTextsIndex < nTexts Then
                                If Not String.IsNullOrEmpty(ClipText(nTextsIndex)) Then

                                    txt.Text = ClipText(nTextsIndex)
                                    Dim thisRow As DataRow = Me.GetRowFromIndex(i)
                                    Me.Change10TestVar(thisRow, txt.Text)

                                End If
                                nTextsIndex += 1
                            Else
                                Exit For
                            End If
                        End If

                    Catch ex As Exception
                        ' Any failure, such as a box name that is not found, stops the paste and
                        ' returns False. Boxes filled before the failure keep their new text.
                        MessageBox.Show("Error pasting values: " & ex.Message)
                        Return False
                    End Try

                Next
                If bIsClipboardGridDataProcessed Then

                    ' A name paste rebuilds the list only when flgCreateList is set, and it skips
                    ' the set-box scan.
                    If flgCreateList Then CreateList()
                    Return True
                End If
                ' This scan runs only when no name box matched. It writes text only, with no row
                ' update or list rebuild.
                For i As Integer = 0 To 35
                    Try

                        Dim txt As TextBox = Me.Panel10Test.Controls("n10TestSet" & i)
                        If (txt.Name = txtThisControl.Name) Then
                            If nTextsIndex >= nTexts Then Continue For
                            If Not String.IsNullOrEmpty(ClipText(nTextsIndex)) Then

                                txt.Text = ClipText(nTextsIndex)

                            End If
                            nTextsIndex += 1
                            bIsClipboardGridDataProcessed = True
                        ElseIf bIsClipboardGridDataProcessed Then
                            If nTextsIndex < nTexts Then
                                If Not String.IsNullOrEmpty(ClipText(nTextsIndex)) Then

                                    txt.Text = ClipText(nTextsIndex)

                                End If
                                nTextsIndex += 1
                            Else
                                Exit For
                            End If
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Error pasting values: " & ex.Message)
                        Return False
                    End Try

                Next

            End If
        End If
        Return bIsClipboardGridDataProcessed 'boolean returns as to whether data was copied or not.
    End Function
#Region "10 Test Vars"
    Public Enum nViewTheme As Integer
        cDefault = 1
        cBlueBlue = 2
        cBlueGrey = 3
        cRed = 4
        cPurple = 5
        cGreen = 6
        cDark = 7
    End Enum
    Public Structure n10TestElements
        Dim szName As String
        Dim szValue As String
        Dim szLastSet As String
        Dim szUnits As String
        Dim bIsString As Boolean
        Dim szDescription As String
    End Structure
#End Region
    Public Structure nvColumns
        Dim szName, szTitle As String
        Dim nIndex, nWidth As Integer
        Dim bShow As Boolean
        Dim bAllowEdit As Boolean
    End Structure

    Private Sub MenuConfigLagTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuConfigLagTime.Click
        m_bAdjustLagTime = Not m_bAdjustLagTime
        If Not m_bAdjustLagTime Then
            ' Turning the adjustment off resets the status panel to "---".
            sbpUpdateTime.Text = "---"
        End If
        Me.MenuConfigLagTime.Checked = m_bAdjustLagTime
    End Sub

End Class
