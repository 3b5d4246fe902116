''' <summary>
''' Answers the dialogs that the code under test opens: a timer finds the open dialog form, reads
''' or fills it and closes it. The field names are those of Mono's Windows Forms.
''' </summary>
Friend Module Dialogs
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Friend Function Field(ByVal target As Object, ByVal name As String) As Object
        Dim t As Type = target.GetType
        Do Until t Is Nothing
            Dim f As FieldInfo = t.GetField(name, Hidden)
            If f IsNot Nothing Then Return f.GetValue(target)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    ''' <summary>
    ''' Calls a protected method, as the control's own window messages would.
    ''' </summary>
    Friend Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As Object)
        Dim all As Object() = If(TypeOf args Is Object(), CType(args, Object()), {args})
        target.GetType.GetMethods(Hidden).First(Function(m) m.Name = method AndAlso m.GetParameters.Length = all.Length).Invoke(target, all)
    End Sub

    Private Function WhileAnswering(ByVal action As Action, ByVal formType As String, ByVal answer As Func(Of Form, String)) As String
        Dim result As String = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType.Name = formType AndAlso f.Visible Then
                                       t.Stop()
                                       result = answer(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        action()
        t.Stop()
        t.Dispose()
        Return result
    End Function

    ''' <summary>
    ''' Runs the action and returns the text of the message box that it shows, or Nothing.
    ''' </summary>
    Friend Function MessageOf(ByVal action As Action, Optional ByVal reply As DialogResult = DialogResult.OK) As String
        Return WhileAnswering(action, "MessageBoxForm", Function(f)
                                                            f.DialogResult = reply
                                                            Return CStr(Field(f, "msgbox_text"))
                                                        End Function)
    End Function

    Friend Sub ChooseFile(ByVal action As Action, ByVal path As String)
        WhileAnswering(action, "DialogForm", Function(f)
                                                 Dim dialog As Object = Field(f, "owner")
                                                 CType(Field(dialog, "fileNameComboBox"), System.Windows.Forms.ComboBox).Text = path
                                                 CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                                                 Return Nothing
                                             End Function)
    End Sub
End Module
