' Shows non-modal notification forms stacked at the bottom-right of the screen that holds the main
' window, and can hide them all at once. The shared openedForms list tracks each notification
' shown. Closed or hidden forms are disposed and pruned before each new placement, so only live
' notifications count toward the stack height. All UI work is marshalled onto the thread of the
' first open form, so at least one form must be open when Show is called.
Imports Krypton.Toolkit
Imports System.Drawing
Imports System.Windows.Forms
Imports Telvanor.Languages
Imports Telvanor.ObjectFactory
Imports Telvanor.Reflection
Imports Telvanor.Reflection.Reflection.Telvanor.Forms
Imports Telvanor.Types

Public Class NotificationBox
    Private Shared openedForms As New List(Of Form)

    ''' <summary>
    ''' Removes at most one closed or hidden form per call and returns True when it did, because
    ''' changing the list ends the For Each; callers therefore call it repeatedly until it returns
    ''' False.
    ''' </summary>
    Private Shared Function RemoveClosedNotificationBox(tpFormList As List(Of Form)) As Boolean
        For Each loFormToRemove In tpFormList
            If loFormToRemove.IsDisposed Then
                loFormToRemove.Dispose()
                tpFormList.Remove(loFormToRemove)
                Return True
            ElseIf Not loFormToRemove.Visible Then
                loFormToRemove.Dispose()
                tpFormList.Remove(loFormToRemove)
                Return True
            End If
        Next

        Return False
    End Function

    Public Shared Sub HideAllImmediately()
        ' Disposed forms are skipped, and the cast expects every entry to be a notification form.
        For Each loFormToRemove In openedForms
            If Not loFormToRemove.IsDisposed Then
                CType(loFormToRemove, __notificationform).__HideImmediately()
            End If
        Next

        ' The empty loop body only repeats the pruning until nothing more is removed.
        Do
        Loop While RemoveClosedNotificationBox(openedForms)
    End Sub

    Public Shared Sub Show(tcMessage As String, toMessageboxStyle As MessageboxStyle, tcTitle As String, Optional tnExtraHeight As Integer = 0)
        ' Invoke runs the body on the main form's thread and waits for it to finish, so Show may
        ' be called from worker threads.
        Application.OpenForms(0).Invoke(Sub()
                                            Dim loTranslator As New Translator()
                                            tcMessage = loTranslator.GetCaption(tcMessage, GlobalInstances.Language)
                                            tcTitle = loTranslator.GetCaption(tcTitle, GlobalInstances.Language)

                                            Dim loNotification As __notificationform = ObjectFactory.ObjectFactory.CreateObject(TELVANOR_ASSEMBLY.ASSEMBLY_FORMS, CLASSES_FORMS.CLASS_NOTIFICATION_FORM, Nothing)

                                            With CType(loNotification, Form)
                                                .Height += tnExtraHeight

                                                Dim lnWidth As Integer
                                                Dim lnHeight As Integer

                                                ' The working area excludes the taskbar; for
                                                ' example, a 1920x1040 area and a 300x100
                                                ' notification give Left 1620 and Top 940.
                                                Dim loWorkingArea As Rectangle = Screen.FromPoint(Application.OpenForms(0).Location).WorkingArea
                                                lnWidth = loWorkingArea.Right
                                                lnHeight = loWorkingArea.Bottom

                                                .Left = lnWidth - .Width
                                                .Top = lnHeight - .Height

                                                'Remove closed notification to calculate the right position of the new notification
                                                Do While RemoveClosedNotificationBox(openedForms)
                                                    'Repeat until don´t remove any more
                                                Loop

                                                Dim lnTotalMultipleNotificationHeight As Integer = 0
                                                If openedForms.Count > 0 Then
                                                    For Each loFormToRemove In openedForms
                                                        If Not loFormToRemove.IsDisposed Then
                                                            lnTotalMultipleNotificationHeight += loFormToRemove.Height
                                                        End If
                                                    Next
                                                End If

                                                ' The new form is shifted only when some live
                                                ' notification sits exactly at the bottom-right
                                                ' slot. It then moves up by the summed height of all
                                                ' live notifications, so two of 100 px move Top from
                                                ' 940 to 740. It stays where it is if the move would
                                                ' reach the screen top.
                                                If lnTotalMultipleNotificationHeight > 0 Then
                                                    Dim llRepeatedNotification As Boolean = False
                                                    For Each loFormToRemove In openedForms
                                                        If Not loFormToRemove.IsDisposed Then
                                                            If loFormToRemove.Location = .Location Then
                                                                llRepeatedNotification = True
                                                                Exit For
                                                            End If
                                                        End If
                                                    Next

                                                    If llRepeatedNotification AndAlso .Top - lnTotalMultipleNotificationHeight > 0 Then
                                                        .Top = .Top - lnTotalMultipleNotificationHeight
                                                    End If
                                                End If
                                                loNotification.__Init(tcMessage, toMessageboxStyle, tcTitle)

                                                ' The form is added before it is shown, so later
                                                ' calls count its height.
                                                openedForms.Add(loNotification)
                                                .Show()
                                            End With
                                        End Sub)
    End Sub
End Class
