Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the real form: answers its message boxes and file dialogs, pumps its events.
Public Module FormHarness
    Public Boxes As New List(Of String)
    Public DialogFileName As String

    Private WithEvents Answerer As New Timer With {.Interval = 50}

    Public Function NewForm() As dortara.Form_main
        Boxes.Clear()
        Answerer.Start()
        Dim f As New dortara.Form_main()
        f.Show()
        ' every control gets its window at once, as on Windows: Invoke from the port's thread
        ' must find the right thread for controls on tabs not shown yet
        For Each c In AllControls(f)
            Dim h = c.Handle
        Next
        Pump(300)
        Return f
    End Function

    ' brings up the button's tab, as the user does, then presses it
    Public Sub Press(ByVal b As Button)
        Dim c As Control = b
        While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = CType(c, TabPage)
            c = c.Parent
        End While
        b.PerformClick()
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    Public Function WaitFor(ByVal cond As Func(Of Boolean), ByVal ms As Integer) As Boolean
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            If cond() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < until
        Return cond()
    End Function

    ' a modal box or dialog runs its own loop, in which this timer still ticks
    Private Sub Answer(sender As Object, e As EventArgs) Handles Answerer.Tick
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not frm.Modal OrElse TypeOf frm Is dortara.Form_main Then Continue For
            Dim text = frm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim owner = frm.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
            If text IsNot Nothing Then
                Boxes.Add(CStr(text.GetValue(frm)))
                frm.DialogResult = DialogResult.OK
            ElseIf owner IsNot Nothing AndAlso TypeOf owner.GetValue(frm) Is FileDialog Then
                If DialogFileName Is Nothing Then
                    frm.DialogResult = DialogResult.Cancel
                Else
                    Dim all = AllControls(frm).ToList()
                    all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = DialogFileName
                    all.OfType(Of Button)().First(Function(b) b.Text.Contains("Open") Or b.Text.Contains("Save")).PerformClick()
                End If
            End If
        Next
    End Sub

    Private Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control).SelectMany(Function(x) AllControls(x)))
    End Function

    ' a click on a label or a grid cell, as the user's click raises it
    Public Sub ClickOn(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ' a control line to the stand-in relay (stubs/): "#drop", "#damage", "#send <text>"
    Public Sub TellStandIn(ByVal line As String)
        Using c As New Net.Sockets.TcpClient("127.0.0.1", 31200)
            Dim data = Text.Encoding.UTF8.GetBytes(line & vbCrLf)
            c.GetStream().Write(data, 0, data.Length)
            Threading.Thread.Sleep(200)
        End Using
    End Sub

    Public Function CallPrivate(ByVal f As Object, ByVal name As String, ParamArray args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, args)
    End Function

    Public Function GetField(ByVal f As Object, ByVal name As String) As Object
        Return f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f)
    End Function

    Public Sub SetField(ByVal f As Object, ByVal name As String, ByVal value As Object)
        f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).SetValue(f, value)
    End Sub
End Module
