' Edits, deletes and looks up payment records in the Maindata table of an OLE DB database, and
' fills form fields from the Bankcode and Acccode lookup tables. Every database method reopens the
' shared myConn from myStrConn, closing it first if it is still open, and closes it again when
' done, so no method depends on a connection left open by another. Edit and delete each run in a
' ReadCommitted transaction together with a SaveLog call, so the change and its log entry are
' committed or rolled back as one. Lookups run when a code box is left, when a search-grid row is
' double-clicked, or after a modal search dialog closes, in which case the code is taken from the
' shared myFormParameterStrA. The search tab lists one bank's Maindata rows between two dates.
Imports System.Data.OleDb

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.Grid



Partial Public Class Frm_paymoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form's fields over the existing Maindata row whose Docno matches TxtDocno; it
    ''' never inserts, so an unknown Docno updates no row and raises no error here. Returns silently
    ''' when mCanedit is False, and warns and stops when the document number or bank code is empty
    ''' or the amount is zero.
    ''' </summary>
    Private Sub EditData()
        Dim SqlStr As String
        Dim myTransaction As OleDbTransaction
        Dim myCommand As New OleDbCommand

        If mCanedit = False Then
            Exit Sub
        End If

        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If TxtBankcode.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If TxtPaymoney.Value = 0 Then
            MessageBox.Show("ไม่มีการป้อนจำนวนเงิน โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        ' The user must confirm; answering No leaves the record untouched and no connection is
        ' opened.
        If MessageBox.Show("ต้องการแก้ไขข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            ' The update and the log entry written by SaveLog share this transaction, so both are
            ' committed or rolled back together.
            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            ' OLE DB binds each '?' by position, not by name, so every AddWithValue call must stay
            ' in the same order as its '?' in SqlStr. The dates, the amount and the single-letter
            ' flags are written into the text directly and take no parameter. The finished
            ' statement has 20 placeholders, the last being Docno in the Where clause.
            SqlStr = "Update Maindata  Set Days =  '" & CheckDate(TxtDays.DateTime) & "',"
            SqlStr = SqlStr & "Times=?,"
            myCommand.Parameters.AddWithValue("Times", TxtTimes.Text)
            SqlStr = SqlStr & "Bankcode=?,"
            myCommand.Parameters.AddWithValue("Bankcode", TxtBankcode.Text)
            SqlStr = SqlStr & "Bankname=?,"
            myCommand.Parameters.AddWithValue("Bankname", TxtBankname.Text)
            SqlStr = SqlStr & "Bankbranch=?,"
            myCommand.Parameters.AddWithValue("Bankbranch", TxtBankbranch.Text)
            SqlStr = SqlStr & "Bankaccname=?,"
            myCommand.Parameters.AddWithValue("Bankaccname", TxtBankaccname.Text)
            SqlStr = SqlStr & "Bankaccno=?,"
            myCommand.Parameters.AddWithValue("Bankaccno", TxtBankaccno.Text)
            SqlStr = SqlStr & "Moneytype=?,"
            ' Only the first character of the combo text is stored; ShowMaindata turns it back
            ' into an index by subtracting one, so an item starting with '2' is saved as '2' and
            ' reloads as index 1.
            myCommand.Parameters.AddWithValue("Moneytype", Mid(ComboMoneytype.Text, 1, 1))
            SqlStr = SqlStr & "Chequeday='" & CheckDate(TxtChequeday.DateTime) & "',"
            SqlStr = SqlStr & "ChequeNo=?,"
            myCommand.Parameters.AddWithValue("ChequeNo", TxtChequeno.Text)
            ' A checked box stores 'C', otherwise 'N'; ShowMaindata checks the box again only for
            ' 'C'.
            If CheckBoxChequestatus.Checked = True Then
                SqlStr = SqlStr & "Chequestatus='C',"
            Else
                SqlStr = SqlStr & "Chequestatus='N',"
            End If

            SqlStr = SqlStr & "Rcode=?,"
            myCommand.Parameters.AddWithValue("Rcode", TxtRcode.Text)
            SqlStr = SqlStr & "Rtitle=?,"
            myCommand.Parameters.AddWithValue("Rtitle", TxtRtitle.Text)
            SqlStr = SqlStr & "Rname=?,"
            myCommand.Parameters.AddWithValue("Rname", TxtRname.Text)

            SqlStr = SqlStr & "Acccode=?,"
            myCommand.Parameters.AddWithValue("Acccode", TxtAcccode.Text)
            SqlStr = SqlStr & "Accdes=?,"
            myCommand.Parameters.AddWithValue("Accdes", TxtAccdes.Text)
            SqlStr = SqlStr & "Acctype=?,"
            myCommand.Parameters.AddWithValue("Acctype", TxtAcctype.Text)
            SqlStr = SqlStr & "Part1=?,"
            myCommand.Parameters.AddWithValue("Part1", TxtPart1.Text)
            SqlStr = SqlStr & "Part2=?,"
            myCommand.Parameters.AddWithValue("Part2", TxtPart2.Text)
            ' The amount is written as a literal rather than a parameter; the earlier check
            ' guarantees it is not zero.
            SqlStr = SqlStr & "Paymoney=" & TxtPaymoney.Value & ","
            If CheckBoxAcpayeeonly.Checked = True Then
                SqlStr = SqlStr & "Acpayeeonly='Y',"
            Else
                SqlStr = SqlStr & "Acpayeeonly='N',"
            End If
            If CheckBoxAddline.Checked = True Then
                SqlStr = SqlStr & "Addline='Y',"
            Else
                SqlStr = SqlStr & "Addline='N',"
            End If
            SqlStr = SqlStr & "Comments=?,"
            myCommand.Parameters.AddWithValue("Comments", TxtComments.Text)
            SqlStr = SqlStr & "Printtype=?,"
            myCommand.Parameters.AddWithValue("Printtype", ComboPrinttype.Text)

            ' Usercode is the last assignment and has no trailing comma before the Where clause,
            ' so a column added after it needs a comma here.
            SqlStr = SqlStr & "Usercode=? "
            myCommand.Parameters.AddWithValue("Usercode", myUserCode)
            SqlStr = SqlStr & "Where Docno=? "
            myCommand.Parameters.AddWithValue("Docno", TxtDocno.Text)

            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTransaction
                .ExecuteNonQuery()
            End With

            ' SaveLog receives the open transaction so its write belongs to the same unit of work;
            ' if it throws, the Catch below rolls back the update as well.
            SaveLog("E", myTransaction)

            myTransaction.Commit()
            ' The form is cleared only when the shared setting myClearText is 'Y'; otherwise the
            ' saved values stay on screen.
            If myClearText = "Y" Then ClearText()

        Catch ex As Exception
            ' On any failure the error is shown and a rollback is attempted; any error raised by
            ' Rollback itself is ignored.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTransaction.Rollback()
            Catch

            End Try

        Finally
            ' Finally closes the connection on every path, including after a successful commit.
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' The toolbar Delete button goes straight to DeleteData, which makes its own permission and
    ''' confirmation checks.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

  
    ''' <summary>
    ''' Deletes the Maindata row for TxtDocno after checking that it exists. Returns silently
    ''' without mCandelete, warns on an empty document number, and asks for confirmation before the
    ''' database is touched.
    ''' </summary>
    Private Sub DeleteData()
        Dim SqlStr As String
        Dim myTransaction As OleDbTransaction
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader


        If mCandelete = False Then
            Exit Sub
        End If
        If TxtDocno.Text.Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนเลขที่เอกสาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("ต้องการลบข้อมูลนี้หรือไม่ ?", "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            SqlStr = "Select * From Maindata  Where Docno=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("Docno", TxtDocno.Text)
                myDataReader = .ExecuteReader
            End With
            ' HasRows reports whether the query returned any row regardless of Read, so a missing
            ' Docno shows a warning and leaves before any transaction starts.
            myDataReader.Read()
            If Not myDataReader.HasRows Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการลบโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                myDataReader.Close()
                myConn.Close()
                Exit Sub
            End If
            ' The reader must be closed before the same connection runs the Delete, since a
            ' connection cannot execute another command while a data reader on it is still open.
            myDataReader.Close()


            myTransaction = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            SqlStr = "Delete From Maindata "
            SqlStr = SqlStr & "Where Docno=? "
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Transaction = myTransaction
                ' The command object is reused from the existence check, so its earlier Docno
                ' parameter is cleared; without this the Delete would carry two parameters for one
                ' placeholder.
                .Parameters.Clear()
                .Parameters.AddWithValue("Docno", TxtDocno.Text)
                .ExecuteNonQuery()
            End With

            ' The log entry is written inside the delete transaction with action code 'D',
            ' alongside 'E' used by EditData.
            SaveLog("D", myTransaction)

            myTransaction.Commit()
            ' Unlike EditData, the form is always cleared after a successful delete, whatever
            ' myClearText holds.
            ClearText()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Try
                myTransaction.Rollback()
            Catch

            End Try

        Finally
            myConn.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Sets mChkrundoc to 'Y' before proposing a new number, then puts focus in the document-number
    ''' box; when the user leaves that box, TxtDocno_Leave looks the number up in Maindata.
    ''' </summary>
    Private Sub BtnAutorun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAutorun.Click
        mChkrundoc = "Y"
        Rundoc()
        TxtDocno.Focus()
    End Sub


    ''' <summary>
    ''' Builds the next document number from the first row of the Docno table: the Maindatadocref
    ''' prefix followed by RunDigit applied to Maindatadocrun plus one, so a stored run of 41 passes
    ''' 42 to RunDigit. Only the form changes; the counter in the table is not updated here. Does
    ''' nothing when myRunDoc is 'N'.
    ''' </summary>
    Private Sub Rundoc()
        Dim SqlStr As String
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader

        If myRunDoc = "N" Then
            Exit Sub
        End If


        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            SqlStr = "Select * From Docno"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                ' If the Docno table is empty, TxtDocno keeps its current text.
                TxtDocno.Text = myDataReader.Item("Maindatadocref") & RunDigit(myDataReader.Item("Maindatadocrun") + 1)
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try


    End Sub

    Private Sub ToolStripExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the bank search dialog modally at a fixed screen position; once it closes, the code
    ''' held in myFormParameterStrA is looked up and fills both the payment and the search bank
    ''' fields. An empty value makes ShowBankcode return without a query.
    ''' </summary>
    Private Sub BtnSeekbank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekbank.Click
        Dim frm As New Frm_seekbankcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Call ShowBankcode(myFormParameterStrA)
    End Sub

   


    Private Sub BtnSeekacc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekacc.Click
        Dim frm As New Frm_seekacccode
        frm.Location = New Point(159, 101)
        ' Index 2 of the dialog's account-type combo is preselected before it is shown.
        frm.ComboAcctype.SelectedIndex = 2
        frm.ShowDialog(Me)
        Call ShowAcccode(myFormParameterStrA)
    End Sub


 

    ''' <summary>
    ''' Leaving the bank-code box with text in it reloads the bank details; an empty box leaves the
    ''' other fields as they are.
    ''' </summary>
    Private Sub TxtBankcode_Leave(sender As Object, e As EventArgs) Handles TxtBankcode.Leave
        If TxtBankcode.Text.Length > 0 Then
            Call ShowBankcode(TxtBankcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Copies one Bankcode row into the payment fields, the search-tab fields and TxtFilepath, so
    ''' choosing a bank for a payment also sets the search filter. Only the first matching row is
    ''' read; when none matches, no field changes and no message is shown.
    ''' </summary>
    Private Sub ShowBankcode(ByVal SeekCode As String)
        Dim SqlStr As String
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            SqlStr = "Select * From Bankcode Where Bankcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("Bankcode", SeekCode)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtBankcode.Text = myDataReader.Item("Bankcode")
                TxtBankname.Text = myDataReader.Item("Bankname")
                TxtBankbranch.Text = myDataReader.Item("Bankbranch")
                TxtBankaccname.Text = myDataReader.Item("Bankaccname")
                TxtBankaccno.Text = myDataReader.Item("Bankaccno")
                TxtSeekBankcode.Text = myDataReader.Item("Bankcode")
                TxtSeekBankname.Text = myDataReader.Item("Bankname")
                TxtSeekBankbranch.Text = myDataReader.Item("Bankbranch")
                TxtSeekBankaccname.Text = myDataReader.Item("Bankaccname")
                TxtSeekBankaccno.Text = myDataReader.Item("Bankaccno")
                TxtFilepath.Text = myDataReader.Item("Filepath")


            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub


    Private Sub TxtAcccode_Leave(sender As Object, e As EventArgs) Handles TxtAcccode.Leave
        If TxtAcccode.Text.Length > 0 Then
            Call ShowAcccode(TxtAcccode.Text)
        End If
    End Sub


    ''' <summary>
    ''' Fills the account code, description and type from the first matching Acccode row; an unknown
    ''' code leaves the three boxes unchanged and shows nothing.
    ''' </summary>
    Private Sub ShowAcccode(ByVal SeekCode As String)
        Dim SqlStr As String
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            SqlStr = "Select * From Acccode Where Acccode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("Acccode", SeekCode)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtAcccode.Text = myDataReader.Item("Acccode")
                TxtAccdes.Text = myDataReader.Item("Accdes")
                TxtAcctype.Text = myDataReader.Item("Acctype")

            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Leaving the document-number box loads that document if it exists, so typing an existing
    ''' number switches the form to that record.
    ''' </summary>
    Private Sub TxtDocno_Leave(sender As Object, e As EventArgs) Handles TxtDocno.Leave
        If TxtDocno.Text.Length > 0 Then
            Call ShowMaindata(TxtDocno.Text)
        End If

    End Sub


    ''' <summary>
    ''' Loads the Maindata row for SeekCode into every edit field, including the search-tab bank
    ''' fields; TxtFilepath is not set here. When no row matches, the form keeps whatever it showed
    ''' before.
    ''' </summary>
    Private Sub ShowMaindata(ByVal SeekCode As String)
        Dim SqlStr As String
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            SqlStr = "Select * From Maindata Where Docno=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("Docno", SeekCode)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtDocno.Text = myDataReader.Item("Docno")
                TxtDays.DateTime = myDataReader.Item("Days")
                TxtTimes.Text = myDataReader.Item("Times")

                TxtBankcode.Text = myDataReader.Item("Bankcode")
                TxtBankname.Text = myDataReader.Item("Bankname")
                TxtBankbranch.Text = myDataReader.Item("Bankbranch")
                TxtBankaccname.Text = myDataReader.Item("Bankaccname")
                TxtBankaccno.Text = myDataReader.Item("Bankaccno")
                TxtSeekBankcode.Text = myDataReader.Item("Bankcode")
                TxtSeekBankname.Text = myDataReader.Item("Bankname")
                TxtSeekBankbranch.Text = myDataReader.Item("Bankbranch")
                TxtSeekBankaccname.Text = myDataReader.Item("Bankaccname")
                TxtSeekBankaccno.Text = myDataReader.Item("Bankaccno")

                ' Moneytype holds the one-character code saved by EditData; converting it to a
                ' number and subtracting one gives the combo index, so '1' selects the first item.
                ComboMoneytype.SelectedIndex = CInt(myDataReader.Item("Moneytype")) - 1

                TxtRcode.Text = myDataReader.Item("Rcode")
                TxtRtitle.Text = myDataReader.Item("Rtitle")
                TxtRname.Text = myDataReader.Item("Rname")

                TxtChequeday.DateTime = myDataReader.Item("Chequeday")
                TxtChequeno.Text = myDataReader.Item("Chequeno")
                ' Flags are compared with the same letters EditData writes, 'C' for Chequestatus
                ' and 'Y' for the other two boxes; any other value unchecks the box.
                If myDataReader.Item("Chequestatus") = "C" Then
                    CheckBoxChequestatus.Checked = True
                Else
                    CheckBoxChequestatus.Checked = False
                End If
                If myDataReader.Item("Acpayeeonly") = "Y" Then
                    CheckBoxAcpayeeonly.Checked = True
                Else
                    CheckBoxAcpayeeonly.Checked = False
                End If
                If myDataReader.Item("Addline") = "Y" Then
                    CheckBoxAddline.Checked = True
                Else
                    CheckBoxAddline.Checked = False
                End If

                TxtAcccode.Text = myDataReader.Item("Acccode")
                TxtAccdes.Text = myDataReader.Item("Accdes")
                TxtAcctype.Text = myDataReader.Item("Acctype")
                TxtPart1.Text = myDataReader.Item("Part1")
                TxtPart2.Text = myDataReader.Item("Part2")
                TxtPaymoney.Value = myDataReader.Item("Paymoney")
                TxtComments.Text = myDataReader.Item("Comments")

                ComboPrinttype.Text = myDataReader.Item("Printtype")

            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the payment search dialog modally; the document number left in myFormParameterStrA is
    ''' then loaded, and an empty value loads nothing.
    ''' </summary>
    Private Sub BtnSeekdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekdoc.Click
        Dim frm As New Frm_seekpaymoney
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Call ShowMaindata(myFormParameterStrA)
    End Sub

  

    Private Sub BtnSeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek.Click
        SeekData()
    End Sub


    ''' <summary>
    ''' Lists the Maindata rows of the bank in TxtSeekBankcode whose Days fall between the two
    ''' search dates, limited to Chktype '2' and ordered by date, time and document number, and
    ''' binds them to the grid. The dates go into the text through SeekDate while the bank code is a
    ''' positional parameter. Each search replaces the grid's source with a new DataSet.
    ''' </summary>
    Private Sub SeekData()
        Dim ds As DataSet
        Dim da As OleDbDataAdapter
        Dim SqlStr As String = ""


        SqlStr = "Select * From Maindata Where Days Between " & SeekDate(TxtBeginday.DateTime) & " And " & SeekDate(TxtEndday.DateTime) & " "
        SqlStr = SqlStr & "And Chktype='2' And Bankcode=? Order By Days,Times,Docno "


        Try

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            da = New OleDbDataAdapter(SqlStr, myConn)
            da.SelectCommand.Parameters.AddWithValue("Bankcode", TxtSeekBankcode.Text)
            ds = New DataSet
            ' Fill uses the connection opened above and leaves it open, so it is closed explicitly
            ' afterwards.
            da.Fill(ds, "Maindata")


            GridControl.DataSource = ds.Tables("Maindata")
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking a result row loads its document into the edit fields and switches to the
    ''' first tab. Any exception while reading the focused row is swallowed, so the double-click
    ''' then does nothing.
    ''' </summary>
    Private Sub GridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        Try
            ' Rows whose Docno is blank after trimming are ignored.
            If Trim(GridView.GetFocusedRowCellValue("Docno").ToString).Length > 0 Then
                Call ShowMaindata(GridView.GetFocusedRowCellValue("Docno"))
                TabControl.SelectedIndex = 0
            End If
        Catch

        End Try
     
    End Sub

    ''' <summary>
    ''' Chooses the bank for the search tab only; unlike BtnSeekbank it leaves the payment's own
    ''' bank fields untouched.
    ''' </summary>
    Private Sub BtnSeeksubbank_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeeksubbank.Click
        Dim frm As New Frm_seekbankcode
        frm.Location = New Point(159, 101)
        frm.ShowDialog(Me)
        Call ShowBankSeekcode(myFormParameterStrA)
    End Sub


    ''' <summary>
    ''' Copies the first matching Bankcode row into the five search-tab bank boxes only, whose code
    ''' SeekData then filters on; an unknown code changes nothing.
    ''' </summary>
    Private Sub ShowBankSeekcode(ByVal SeekCode As String)
        Dim SqlStr As String
        Dim myCommand As New OleDbCommand
        Dim myDataReader As OleDbDataReader

        Try

            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With


            SqlStr = "Select * From Bankcode Where Bankcode=?"
            With myCommand
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Connection = myConn
                .Parameters.AddWithValue("Bankcode", SeekCode)
                myDataReader = .ExecuteReader
            End With
            myDataReader.Read()
            If myDataReader.HasRows Then
                TxtSeekBankcode.Text = myDataReader.Item("Bankcode")
                TxtSeekBankname.Text = myDataReader.Item("Bankname")
                TxtSeekBankbranch.Text = myDataReader.Item("Bankbranch")
                TxtSeekBankaccname.Text = myDataReader.Item("Bankaccname")
                TxtSeekBankaccno.Text = myDataReader.Item("Bankaccno")
            End If
            myConn.Close()

        Catch ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Leaving the search bank-code box with text in it refreshes the search bank details.
    ''' </summary>
    Private Sub TxtSeekBankcode_Leave(sender As Object, e As EventArgs) Handles TxtSeekBankcode.Leave
        If TxtSeekBankcode.Text.Length > 0 Then
            Call ShowBankSeekcode(TxtSeekBankcode.Text)
        End If
    End Sub


    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData()
    End Sub

   
End Class
