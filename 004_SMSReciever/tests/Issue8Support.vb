Public Module Issue8Support

    ''' <summary>Captions of the message boxes answered, in order.</summary>
    Public Answered As New List(Of String)

    ''' <summary>Answers a message box with Yes, or OK where it has no Yes.</summary>
    Public Sub AnswerYes(ByVal f As Form)
        If f.GetType().Name <> "MessageBoxForm" Then Return
        Dim buttons = f.Controls.OfType(Of Button)().ToList()
        Dim choice = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Yes"), buttons.First(Function(b) b.Text.Replace("&", "") = "OK"))
        Answered.Add(f.Text)
        choice.PerformClick()
    End Sub

    ''' <summary>Raises a control's KeyUp (or ColumnClick) as a key press or a header click would.</summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Public Function Column(ByVal list As ListView, ByVal subItem As Integer) As String()
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(subItem).Text).ToArray()
    End Function

    ''' <summary>Saves Options as the user does, after setting its boxes.</summary>
    Public Sub SaveOptions(ByVal setBoxes As Action(Of frmDataOptions))
        Using options As New frmDataOptions()
            options.Show()
            setBoxes(options)
            options.btnSave.PerformClick()
            options.Close()
        End Using
    End Sub

    ''' <summary>The text of the report windows open now, closing them.</summary>
    Public Function TakeReports() As String()
        Dim reports = Application.OpenForms.OfType(Of frmReport)().ToList()
        For Each r In reports : r.Close() : Next
        Return reports.Select(Function(r) r.Text & vbLf & r.CrystalReportViewer1.Text).ToArray()
    End Function

End Module
