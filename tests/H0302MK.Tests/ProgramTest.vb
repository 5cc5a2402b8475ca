Imports System.Configuration
Imports System.IO

' The forms share one display and the program's globals: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts the program's own way on its own database (App.config here), which gets
''' src/schema.sql and stubs/masters.sql afresh. While a test pumps messages, a timer answers each
''' message box with mresAnswer, noting its text in mlstMessages, and hands the search form, when it
''' is up, to mactSearch.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected mfrm As frmQuickSyohn
    Protected mlstMessages As New List(Of String)
    Protected mresAnswer As DialogResult = DialogResult.OK
    Protected mactSearch As Action(Of frmMASTER_GET.mfrmMASTER_GET) = Sub(frmSearch) frmSearch.Close()
    Private ReadOnly mtmrDialogs As New Timer With {.Interval = 20}
    Private Shared ReadOnly mmthWndProc As MethodInfo = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)

    Protected Sub New()
        Dim strDir As String = AppDomain.CurrentDomain.BaseDirectory
        Using cnn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("H0302MK").ConnectionString)
            cnn.Open()
            Using cmd As New NpgsqlCommand(File.ReadAllText(Path.Combine(strDir, "schema.sql")) &
                                           File.ReadAllText(Path.Combine(strDir, "masters.sql")), cnn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
        gdtbSIIRE = Nothing
        gdtbMAKER = Nothing
        gdtbBUMON = Nothing
        gdtbTENPO = Nothing
        subInitialize()
        AddHandler mtmrDialogs.Tick, AddressOf subAnswerDialogs
        mtmrDialogs.Start()
    End Sub

    Private Sub subAnswerDialogs(sender As Object, e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If frm.Visible AndAlso frm.GetType().Name = "MessageBoxForm" Then
                mlstMessages.Add(CStr(frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)))
                frm.DialogResult = mresAnswer
            End If
        Next
        If gFrmMs_Get.Visible Then
            mtmrDialogs.Stop()
            mactSearch(gFrmMs_Get)
            If gFrmMs_Get.Visible Then gFrmMs_Get.Close()
            mtmrDialogs.Start()
        End If
    End Sub

    ''' <summary>The dialog as Sub Main makes it from these arguments, shown.</summary>
    Protected Function fncStart(ByVal ParamArray strArgs() As String) As frmQuickSyohn
        mfrm = fncCreateQuickSyohn(strArgs)
        mfrm.Show()
        Application.DoEvents()
        Return mfrm
    End Function

    ''' <summary>A key pressed in the control, passed the way the message loop passes it.</summary>
    Protected Sub subKey(ByVal ctrl As Control, ByVal key As Keys)
        Dim msg As Message = Message.Create(ctrl.Handle, &H100, New IntPtr(CInt(key)), IntPtr.Zero)
        If Not ctrl.PreProcessMessage(msg) Then mmthWndProc.Invoke(ctrl, New Object() {msg})
        Application.DoEvents()
    End Sub

    ''' <summary>Characters typed into the control.</summary>
    Protected Sub subType(ByVal ctrl As Control, ByVal strText As String)
        For Each chrKey As Char In strText
            mmthWndProc.Invoke(ctrl, New Object() {Message.Create(ctrl.Handle, &H102, New IntPtr(AscW(chrKey)), IntPtr.Zero)})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Enters the box, types the text over what it holds, and presses Enter.</summary>
    Protected Sub subInput(ByVal ctrl As Control, ByVal strText As String)
        ctrl.Focus()
        Application.DoEvents()
        subType(ctrl, strText)
        subKey(ctrl, Keys.Enter)
    End Sub

    ''' <summary>Raises a protected event method of the control, such as OnClick.</summary>
    Protected Sub subRaise(ByVal ctrl As Control, ByVal strMethod As String)
        ctrl.GetType().GetMethod(strMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The rows of a query on the program's database, values as @p0, @p1, ...</summary>
    Protected Function fncRows(ByVal strSQL As String, ByVal ParamArray objValues() As Object) As DataRowCollection
        Dim dtb As New DataTable
        fncSQL_Fill(dtb, gobjCommDB.mcnnMate, strSQL, objValues)
        Return dtb.Rows
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mtmrDialogs.Dispose()
        For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            frm.Dispose()
        Next
        gFrmMs_Get.Dispose()
        gobjCommDB.mcnnMate.Close()
    End Sub
End Class
