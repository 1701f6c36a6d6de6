Imports Mono.Data.Sqlite
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does, on the test's own thread: starts it as its Startup does
''' (Thai culture, settings, a new database), opens forms from the main window, clicks, types,
''' presses keys, and answers the message boxes and lookup dialogs the forms open, from a timer
''' that finds the open dialog. Everything it opened is closed on Dispose.
''' </summary>
Public Class Ui
    Implements IDisposable

    ''' <summary>The text of every message box shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Main As Frm_main
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "velnotro-" & Guid.NewGuid().ToString("N"))

    Private ReadOnly mAnswers As New Queue(Of DialogResult)
    Private ReadOnly mDialogs As New Queue(Of KeyValuePair(Of System.Type, Action(Of Form)))
    Private WithEvents mTimer As New System.Windows.Forms.Timer With {.Interval = 50}

    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
        ReadSettings()
        Directory.CreateDirectory(Folder)
        For Each mFile In Directory.GetFiles(myDesignPath)
            File.Copy(mFile, Path.Combine(Folder, Path.GetFileName(mFile)))
        Next
        myDesignPath = Folder
        myStrConn = "Data Source=" & Path.Combine(Folder, "test.db")
        OpenDatabase()
        mTimer.Start()
        Main = New Frm_main
        Main.Show()
    End Sub

    ''' <summary>Clicks the main window's button for the form and returns the form it opened.</summary>
    Public Function Open(Of T As Form)() As T
        ClickButtonOf(GetType(T).Name)
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Clicks the main window's button for a form: Frm_repchq has ToolStripRepchq.</summary>
    Public Sub ClickButtonOf(ByVal formName As String)
        Click(Main, "ToolStrip" & StrConv(formName.Substring(4), VbStrConv.ProperCase))
    End Sub

    Public Shared Function Find(Of T As Control)(ByVal form As Control, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>Clicks a toolbar item or a button.</summary>
    Public Shared Sub Click(ByVal form As Form, ByVal name As String)
        Dim mItem = form.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Find(name, False)).FirstOrDefault()
        If mItem IsNot Nothing Then
            mItem.PerformClick()
        Else
            Find(Of Button)(form, name).PerformClick()
        End If
        Application.DoEvents()
    End Sub

    Public Shared Function Enabled(ByVal form As Form, ByVal name As String) As Boolean
        Return form.Controls.OfType(Of ToolStrip)().SelectMany(Function(s) s.Items.Find(name, False)).Single().Enabled
    End Function

    ''' <summary>Presses a key with the form active; KeyPreview hands it to the form first.</summary>
    Public Shared Sub Key(ByVal form As Form, ByVal key As Keys)
        Invoke(form, "OnKeyDown", New KeyEventArgs(key))
    End Sub

    Public Shared Sub Type(ByVal form As Form, ByVal name As String, ByVal text As String)
        Find(Of Control)(form, name).Text = text
    End Sub

    ''' <summary>Clicks a box at x pixels from its left, halfway down.</summary>
    Public Shared Sub ClickAt(ByVal box As Control, ByVal x As Integer)
        Invoke(box, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, x, box.Height \ 2, 0))
        Invoke(box, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, x, box.Height \ 2, 0))
    End Sub

    ''' <summary>Types into a box key by key, as the user does: a Keys value is pressed, a string's characters typed.</summary>
    Public Shared Sub TypeKeys(ByVal box As Control, ByVal ParamArray keys() As Object)
        For Each mKey In keys
            If TypeOf mKey Is Keys Then
                Invoke(box, "OnKeyDown", New KeyEventArgs(CType(mKey, Keys)))
            Else
                For Each mChar As Char In CStr(mKey)
                    Invoke(box, "OnKeyPress", New KeyPressEventArgs(mChar))
                Next
            End If
        Next
    End Sub

    ''' <summary>Moves the focus out of a box, as Tab does.</summary>
    Public Shared Sub Leave(ByVal form As Form, ByVal name As String)
        Invoke(Find(Of Control)(form, name), "OnLeave", EventArgs.Empty)
    End Sub

    ''' <summary>Focuses a row of a grid and double-clicks it.</summary>
    Public Shared Sub DoubleClickRow(ByVal form As Form, ByVal row As Integer)
        Dim mGrid = Find(Of DevExpress.XtraGrid.GridControl)(form, "GridControl").Grid
        mGrid.CurrentCell = mGrid.Rows(row).Cells(0)
        Invoke(mGrid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    Public Shared Function GridRows(ByVal form As Form) As DataTable
        Return CType(Find(Of DevExpress.XtraGrid.GridControl)(form, "GridControl").DataSource, DataTable)
    End Function

    ''' <summary>Answers the next message boxes; a box with none queued gets Yes or OK.</summary>
    Public Sub Answer(ByVal ParamArray answers() As DialogResult)
        For Each mAnswer In answers
            mAnswers.Enqueue(mAnswer)
        Next
    End Sub

    ''' <summary>Does what the user does in the next dialog of type T that opens.</summary>
    Public Sub InDialog(Of T As Form)(ByVal action As Action(Of T))
        mDialogs.Enqueue(New KeyValuePair(Of System.Type, Action(Of Form))(GetType(T), Sub(f) action(CType(f, T))))
    End Sub

    ''' <summary>The report stand-in's open window of the given kind (Preview or Designer).</summary>
    Public Shared Function Report(ByVal kind As String) As Form
        Return Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Name = "StiReport" & kind)
    End Function

    Public Shared Function ReportText(ByVal window As Form) As String
        Return Find(Of TextBox)(window, "Variables").Text
    End Function

    Public Shared Function ReportRows(ByVal window As Form, ByVal table As String) As DataTable
        Dim mPage = Find(Of TabControl)(window, "Tables").TabPages.Cast(Of TabPage)().Single(Function(p) p.Text = table)
        Return CType(mPage.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)
    End Function

    ''' <summary>Writes to the database file directly, beside the program.</summary>
    Public Sub Exec(ByVal sql As String, ByVal ParamArray values() As Object)
        Using mConn As New SqliteConnection(myStrConn), mComm As New SqliteCommand(sql, mConn)
            For Each mValue In values
                mComm.Parameters.Add(New SqliteParameter With {.Value = mValue})
            Next
            mConn.Open()
            mComm.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Reads the database file directly, beside the program.</summary>
    Public Function Rows(ByVal sql As String) As DataTable
        Dim mTable As New DataTable
        Using mConn As New SqliteConnection(myStrConn), mAdapter As New SqliteDataAdapter(sql, mConn)
            mAdapter.Fill(mTable)
        End Using
        Return mTable
    End Function

    ''' <summary>One column's values, row by row.</summary>
    Public Shared Function Column(ByVal table As DataTable, ByVal name As String) As Object()
        Return table.Rows.Cast(Of DataRow).Select(Function(r) r(name)).ToArray()
    End Function

    Public Sub AddBank(ByVal code As String, ByVal name As String, ByVal accno As String, Optional ByVal filepath As String = "")
        Exec("Insert Into Bankcode Values (?,?,'Silom','VelnoTro Co.',?,'Current','','','','','','','',?)", code, name, accno, filepath)
    End Sub

    Private Shared Sub Invoke(ByVal target As Object, ByVal method As String, ByVal args As Object)
        Dim mMethod = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing)
        mMethod.Invoke(target, {args})
        Application.DoEvents()
    End Sub

    Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
        For Each mForm In Application.OpenForms.Cast(Of Form)().ToList()
            If Not mForm.Visible Or Not mForm.Modal Then Continue For
            If mForm.GetType().Name = "MessageBoxForm" Then
                AnswerMessage(mForm)
            ElseIf mDialogs.Count > 0 AndAlso mDialogs.Peek().Key Is mForm.GetType() Then
                mDialogs.Dequeue().Value.Invoke(mForm)
            End If
        Next
    End Sub

    Private Sub AnswerMessage(ByVal box As Form)
        Dim mFields = box.GetType()
        Messages.Add(CStr(mFields.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
        Dim mButtons = CType(mFields.GetField("msgbox_buttons", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box), MessageBoxButtons)
        If mAnswers.Count > 0 Then
            box.DialogResult = mAnswers.Dequeue()
        ElseIf mButtons = MessageBoxButtons.YesNo Then
            box.DialogResult = DialogResult.Yes
        Else
            box.DialogResult = DialogResult.OK
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mTimer.Stop()
        For Each mForm In Application.OpenForms.Cast(Of Form)().ToList()
            mForm.Close()
        Next
        Application.DoEvents()
        myConn.Close()
        Directory.Delete(Folder, True)
    End Sub
End Class
