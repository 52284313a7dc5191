' The main form, created through My.Application's forms and shown as the program starts it, on
' a thread of its own that runs the message loop; the tests of the "main form" collection run
' their steps on that thread, as the program's menus and buttons run.
Public Class MainForm
    Implements IDisposable

    Public Form As frmMain
    Public StatusAtStart As String

    Public Sub New()
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Form = Global.RQX_PCPS.My.MyProject.Forms.frmMain
                                 Form.Show()
                                 StatusAtStart = Form.lblComStatus.Text
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
    End Sub

    ' Runs the steps on the form's thread. What opens modally meanwhile is handled: a message box
    ' is recorded ("caption: text") and answered with answer, another window goes to onForm, or
    ' is cancelled when there is none. Returns the message boxes seen.
    Public Function Run(steps As Action, Optional onForm As Action(Of Form) = Nothing, Optional answer As DialogResult = DialogResult.OK) As List(Of String)
        Dim seen As New List(Of String)
        Form.Invoke(Sub()
                        Dim handled As New HashSet(Of Form)
                        Dim poll As New Windows.Forms.Timer With {.Interval = 100}
                        AddHandler poll.Tick, Sub()
                                                  handled.RemoveWhere(Function(shown) Not shown.Visible)
                                                  For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                                                      If Not f.Modal OrElse Not f.Visible OrElse Not handled.Add(f) Then Continue For
                                                      Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                                      If text IsNot Nothing Then
                                                          seen.Add(f.Text & ": " & CStr(text.GetValue(f)))
                                                          f.DialogResult = answer
                                                      ElseIf onForm IsNot Nothing Then
                                                          ' From a timer of its own, so that windows this one opens are handled too.
                                                          Dim once As New Windows.Forms.Timer With {.Interval = 1}
                                                          AddHandler once.Tick, Sub()
                                                                                    once.Dispose()
                                                                                    Try
                                                                                        onForm(f)
                                                                                    Catch ex As Exception
                                                                                        seen.Add("test error: " & f.GetType().Name & " " & f.Text & " [" & String.Join(",", AllControls(f).Select(Function(c) c.GetType().Name & ":" & c.Text)) & "] " & ex.Message)
                                                                                        f.DialogResult = DialogResult.Cancel
                                                                                    End Try
                                                                                End Sub
                                                          once.Start()
                                                      Else
                                                          f.DialogResult = DialogResult.Cancel
                                                      End If
                                                  Next
                                              End Sub
                        poll.Start()
                        Try
                            steps()
                        Finally
                            poll.Dispose()
                        End Try
                    End Sub)
        Return seen
    End Function

    ' Chooses the model on that row of the Model list, as a user picks it, from the placeholder.
    ' After a radio read the list stays locked until the program starts again, as it does here
    ' for each test.
    Public Function ChooseModel(row As Integer) As List(Of String)
        Return Run(Sub()
                       Form.pnlType.Enabled = True
                       Form.cmbType.SelectedIndex = Form.cmbType.Items.Count - 1
                       Form.cmbType.SelectedIndex = row
                   End Sub)
    End Function

    ' An onForm that answers a file dialog with path (or cancels it with Nothing).
    Public Shared Function FileChoice(path As String) As Action(Of Form)
        Return Sub(f)
                   If path Is Nothing Then f.DialogResult = DialogResult.Cancel : Return
                   Dim controls = AllControls(f)
                   controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   controls.OfType(Of Button)().First(Function(b) b.Text.Contains("Open") OrElse b.Text.Contains("Save")).PerformClick()
               End Sub
    End Function

    Public Shared Function AllControls(parent As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(AllControls(c))
        Next
        Return all
    End Function

    ' As frmMain_FormClosing does without a cable: stops the cable search, once the form's
    ' messages have stopped, so that no device change starts it again.
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Invoke(Sub() Application.ExitThread())
        Radio.Unplug()
        Dim search = CType(GetType(frmMain).GetField("Thread", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form), Thread)
        Do
            CurrComPort = -1
        Loop Until search.Join(100)
    End Sub
End Class

<CollectionDefinition("main form")>
Public Class MainFormCollection
    Implements ICollectionFixture(Of MainForm)
End Class
