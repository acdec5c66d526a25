Imports System.Reflection

' Helpers for the settings and maintenance window tests (issue 9).
Public Module Issue9Support

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' Answers every message box with Yes (OK where there is no Yes) and keeps its text in
    ''' messages; any other modal form goes to the handler.
    ''' </summary>
    Public Function Answer(ByVal messages As List(Of String), Optional ByVal other As Action(Of Form) = Nothing) As Timer
        Return AnswerDialogs(Sub(f)
                                 If f.GetType().Name = "MessageBoxForm" Then
                                     messages.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                                     Dim buttons As MessageBoxButtons = CType(f.GetType().GetField("msgbox_buttons", Hidden).GetValue(f), MessageBoxButtons)
                                     f.DialogResult = If(buttons = MessageBoxButtons.YesNo, DialogResult.Yes, DialogResult.OK)
                                 ElseIf other IsNot Nothing Then
                                     other(f)
                                 End If
                             End Sub)
    End Function

    ''' <summary>
    ''' A key released on a control, as Windows delivers it: the form sees it first when its
    ''' KeyPreview is on, then the control.
    ''' </summary>
    Public Sub KeyUp(ByVal target As Control, ByVal key As Keys)
        Dim m As Message = Message.Create(target.Handle, &H101, New IntPtr(CInt(key)), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", Hidden).Invoke(target, {m})
    End Sub

    ''' <summary>A control of a form by its name (the admin and user control windows share names).</summary>
    Public Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs a private method of the main window (the tray icon's handlers).</summary>
    Public Sub Run(ByVal target As Object, ByVal name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, Hidden).Invoke(target, args)
    End Sub

    ''' <summary>Every control of a form, nested ones too.</summary>
    Public Function All(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(All(c)))
    End Function

End Module
