' Prints and designs the daily payment report, prints cheques, and fills payee details on this
' form. PrintData and DesignReport both load Maindata rows with Chktype '2' into a DataSet, log
' the call through SaveLog inside a transaction, and hand the data to a Stimulsoft template.
' PrintData filters the rows to the chosen day and previews them, while DesignReport takes every
' such row and opens the designer. BtnPrintcheque_Click finds a template path for the bank code,
' builds one in-memory row from the form fields, and splits the cheque date into per-digit report
' variables. ShowRcode fills the payee fields from Rcode, and each method first closes and reopens
' the shared myConn with myStrConn.
Imports System.Data.OleDb
Imports DevExpress.Utils
Imports Stimulsoft.Report

Partial Public Class Frm_paymoney
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless mCanprint is True. Otherwise it opens the connection, fills Maindata for
    ''' the day, logs, compiles the template, sets header variables, binds the data, previews it and
    ''' commits.
    ''' </summary>
    Private Sub PrintData()

        If mCanprint = False Then
            Exit Sub
        End If

        Dim mReport As StiReport
        Dim mRptname As String
        Dim mSql As String
        Dim mObjAdapt As OleDbDataAdapter
        Dim mObjDs As DataSet
        Dim mTrans As OleDbTransaction

        mReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor

            ' The connection is closed first because OleDbConnection rejects a new
            ' ConnectionString while it is open.
            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'สร้างข้อมูลเคียวรี่สำหรับการแสดงรายงาน
            mSql = "Select * From Maindata Where Days=" & SeekDate(TxtDays.DateTime) & " And Chktype='2' Order By Days,Times,Docno "
            ' The table is filled under the name Maindata, and the empty check below reads it by
            ' that name.
            mObjAdapt = New OleDbDataAdapter(mSql, myConn)
            mObjDs = New DataSet
            mObjAdapt.Fill(mObjDs, "Maindata")

            ' When no rows match, it warns and exits before any transaction or template work
            ' starts. Finally still resets the cursor and closes the connection.
            If mObjDs.Tables("Maindata").Rows.Count = 0 Then
                Cursor.Current = Cursors.Default
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการรายงานโปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                myConn.Close()
                Exit Sub
            End If


            'ประกาศใช้ตัวแปรสำหรับจัดเก็บต้นแบบของรายงาน
            mRptname = myReportPath & "\Rep_paymoneybyday.mrt"

            'ประกาศใช้ ตัวแปร Transaction
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'บันทึกการเรียกใช้ Function
            SaveLog("P", mTrans)

            mReport.ScriptLanguage = StiReportLanguageType.VB

            'ให้ Report โหลดโครงสร้าง Report Format เข้าสู่หน่วยความจำ
            mReport.Load(mRptname)
            ' Compiling comes before the indexer assignments below, so the variables are set on
            ' the compiled report that Show renders.
            mReport.Compile()

            'ส่วนหัวรายงาน
            mReport("Companyname") = myCompanyName
            mReport("Printname") = myUserName
            ' The header uses the date text as shown in the box, while the query uses SeekDate of
            ' the DateTime value.
            mReport("ShowCondition") = "ประจำวันที่ : " & TxtDays.Text

            'ทำการเชื่อมข้อมูลจากตาราง Data Set เข้ากับ Data Report
            mReport.RegData(mObjDs)


            'แสดงรายงาน ก่อนการพิมพ์ดูจริง (หน้าจอ Print Preview)
            mReport.Show()

            ' SaveLog is the only call given mTrans. If anything between BeginTransaction and here
            ' throws, Commit is skipped and closing the connection in Finally rolls the pending
            ' transaction back.
            mTrans.Commit()
            myConn.Close()
            'สินสุดการทำงาน"""""""""""""""""""""""""""""""""""""""""""""""

        Catch Ex As Exception
            ' Every failure in the block ends here with the exception message, and Finally then
            ' closes the connection.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        DesignReport()
    End Sub


    ''' <summary>
    ''' Follows the same steps as PrintData with four differences. It has no date filter and no
    ''' empty-result check, it logs "S" instead of "P", it skips Compile, and it opens the designer
    ''' on the raw template with all Chktype '2' rows bound.
    ''' </summary>
    Private Sub DesignReport()
        If mCandesign = False Then
            Exit Sub
        End If

        Dim mReport As StiReport
        Dim mRptname As String
        Dim mSql As String
        Dim mObjAdapt As OleDbDataAdapter
        Dim mObjDs As DataSet
        Dim mTrans As OleDbTransaction

        mReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'สร้างข้อมูลเคียวรี่สำหรับการแสดงรายงาน
            mSql = "Select * From Maindata Where Chktype='2' Order By Days,Times,Docno "

            mObjAdapt = New OleDbDataAdapter(mSql, myConn)
            mObjDs = New DataSet
            mObjAdapt.Fill(mObjDs, "Maindata")

            'ประกาศใช้ตัวแปรสำหรับจัดเก็บต้นแบบของรายงาน
            mRptname = myReportPath & "\Rep_paymoneybyday.mrt"

            'ประกาศใช้ ตัวแปร Transaction
            mTrans = myConn.BeginTransaction(IsolationLevel.ReadCommitted)

            'บันทึกการเรียกใช้ Function
            SaveLog("S", mTrans)

            mReport.ScriptLanguage = StiReportLanguageType.VB

            'ให้ Report โหลดโครงสร้าง Report Format เข้าสู่หน่วยความจำ
            mReport.Load(mRptname)

            'ทำการเชื่อมข้อมูลจากตาราง Data Set เข้ากับ Data Report
            mReport.RegData(mObjDs)

            'เรียก Design ขึ้นมาเพื่อทำการแก้ไข
            mReport.Design()

            ' The commit follows the Design call, so the log entry is kept only if loading and
            ' opening the designer raised no exception.
            mTrans.Commit()
            myConn.Close()
            'สินสุดการทำงาน"""""""""""""""""""""""""""""""""""""""""""""""""

        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Prints one cheque from the values on screen. A bank code is required because the cheque
    ''' template path is looked up from it.
    ''' </summary>
    Private Sub BtnPrintcheque_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrintcheque.Click
        If Trim(TxtBankcode.Text).Length = 0 Then
            MessageBox.Show("ไม่มีการป้อนรหัสธนาคาร โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mSql2 As String
        Dim mObjAdapt As OleDbDataAdapter
        Dim mDs As DataSet
        Dim mReader As OleDbDataReader
        Dim mYear As Integer
        Dim mBuddist As String
        Dim mDStrA, mDStrB, mMStrA, mMStrB As String
        Dim mY1, mY2, mY3, mY4 As String
        Dim mTa As DataTable
        Dim mRa As DataRow
        Dim mReport As StiReport
        Dim mRptname As String

        mReport = New StiReport
        Try
            Cursor.Current = Cursors.WaitCursor

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            'ดึงข้อมูลเพื่อหา รายงานและไฟล์โหลดข้อมูลแสดงให้เห็น เพื่อเอาไปเชื่อมข้อมูลต่อไป
            mSql = "Select * From Bankcode Where Bankcode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                ' OleDb binds "?" placeholders by position, so this single parameter fills the one
                ' placeholder and its name is not matched.
                .Parameters.AddWithValue("@Bankcode", TxtBankcode.Text)
                mReader = .ExecuteReader
            End With

            ' Only the first matching Bankcode row is read. HasRows is true whenever the query
            ' returned any row.
            mReader.Read()

            If mReader.HasRows Then
                TxtFilepath.Text = mReader("Filepath")
            Else
                TxtFilepath.Text = ""
            End If

            mReader.Close()

            ' An unknown bank code or an empty Filepath both stop here. Exit Sub inside Try still
            ' runs Finally.
            If Trim(TxtFilepath.Text).Length = 0 Then
                MessageBox.Show("ไม่พบฟอร์มการพิมพ์เช็ค โปรดตรวจสอบ ! ", "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'ต่อไป เป็นการดึงข้อมูลที่หน้าจอตามความต้องการ

            mSql2 = "Select * From MainData Where Docno='Blank'"
            'เป็นการนำคำสั่งเข้าระบบของ Access
            mObjAdapt = New OleDbDataAdapter(mSql2, myConn)

            'เป็นการสร้าง DataSet หรือเป็นที่รวบรวมข้อมูลตามคำสั่ง
            mDs = New DataSet

            'เป็นการสั่งเชื่อมเอา Adapter ที่มีคำสั่ง มารวมใน DataSet
            mObjAdapt.Fill(mDs, "Maindata")

            'เป็นการสร้าง DataTable หรือเป็นตัวแทน DataSet ในส่วนของกระดาษ
            mTa = mDs.Tables("Maindata")

            ' The row gets its columns from the schema filled above and is only added to the
            ' DataTable, never written back to the database. Any rows that query returned stay in
            ' the table beside it.
            mRa = mTa.NewRow
            mRa("Days") = TxtChequeday.DateTime
            mRa("Rtitle") = TxtRtitle.Text
            mRa("Rname") = TxtRname.Text
            mRa("Paymoney") = TxtPaymoney.Value
            mRa("Chequeno") = TxtChequeno.Text
            mRa("Bankaccno") = TxtBankaccno.Text
            mRa("Bankaccname") = TxtBankaccname.Text
            ' Builds the amount in figures with thousands separators and two decimals, for example
            ' 12345.5 gives "= 12,345.50 =".
            mRa("Part1") = "= " & Format(TxtPaymoney.Value, "##,##0.00") & " ="

            ' Bankname holds an image file path from myDesignPath, picked by the account-payee
            ' checkbox.
            If CheckBoxAcpayeeonly.Checked = True Then
                mRa("Acpayeeonly") = "Y"
                mRa("Bankname") = myDesignPath & "\aconly.bmp"
            Else
                mRa("Acpayeeonly") = "N"
                mRa("Bankname") = myDesignPath & "\blank.bmp"
            End If

            If CheckBoxAddline.Checked = True Then
                mRa("Addline") = "Y"
            Else
                mRa("Addline") = "N"
            End If

            'ปิดท้าย
            mTa.Rows.Add(mRa)



            'ประกาศใช้ตัวแปรสำหรับจัดเก็บต้นแบบของรายงาน

            mRptname = TxtFilepath.Text

            mReport.ScriptLanguage = StiReportLanguageType.VB

            'ให้ Report โหลดโครงสร้าง Report Format เข้าสู่หน่วยความจำ
            mReport.Load(mRptname)


            ' As in PrintData, compiling first lets the indexer set variables on the compiled
            ' report.
            mReport.Compile()

            'เนื่องจากการพิมพ์สามารถพิมพ์เป็น ภาษาอังกฤษ และ ภาษาไทย ดังนั้น จะต้องทำการเปลี่ยน ภาษาให้ตรงกับค่าที่เลือก

            If ComboPrinttype.Text = "TH" Then
                mReport("Baht") = "( " & ThaiBaht(TxtPaymoney.Value) & " )"
            Else
                mReport("Baht") = "( " & EngBaht(TxtPaymoney.Value) & " )"
            End If

            'ส่วนการตรวจสอบ เป็นปีค.ศ. หรือ พ.ศ. ในส่วนของการพิมพ์
            If CheckBoxDatetype.Checked = True Then
                ' Sends "0" when the checkbox is ticked and "1" otherwise. The template decides
                ' how each value is used.
                mReport("Printdatetype") = "0"
            Else
                mReport("Printdatetype") = "1"
            End If

            'ส่วนของการกำหนดหลัก สำหรับการพิมพ์และวิธีการแสดง
            'จะต้องแยกส่วน วัน เดือน ปี ออกจากกันก่อน เพื่อทำให้ สามารถพิมพ์ แยกกล่องออกจากกันได้

            mDStrA = TxtChequeday.DateTime.Day.ToString
            mMStrA = TxtChequeday.DateTime.Month.ToString
            ' For "TH", a year above 2500 is treated as already Buddhist era, otherwise 543 is
            ' added, so 2024 becomes 2567. For other print types the reverse applies, so 2567
            ' becomes 2024. The Integer result is stored as text in mBuddist for the digit split
            ' below.
            mYear = TxtChequeday.DateTime.Year
            'ตรวจสอบ ค่าตัวแปร mYear ว่า เป็น พ.ศ. หรือ p.ศ มากน้อยเพียงใด
            If ComboPrinttype.Text = "TH" Then
                If mYear > 2500 Then
                    mBuddist = mYear
                Else
                    mBuddist = mYear + 543
                End If

            Else
                If mYear > 2500 Then
                    mBuddist = mYear - 543
                Else
                    mBuddist = mYear
                End If

            End If

            'ส่วนของการพิมพ์ เป็นมาตรฐาน และแบ่งเครื่องหมายต่าง
            If Trim(mDStrA).Length = 1 Then
                mDStrB = "0"
                mDStrA = mDStrA
            Else
                mDStrB = Mid(mDStrA, 1, 1)
                mDStrA = Mid(mDStrA, 2, 1)
            End If

            If Trim(mMStrA).Length = 1 Then
                mMStrB = "0"
                mMStrA = mMStrA
            Else
                mMStrB = Mid(mMStrA, 1, 1)
                mMStrA = Mid(mMStrA, 2, 1)
            End If

            ' Takes the year one character at a time, so "2567" gives 2, 5, 6 and 7. Mid returns
            ' an empty string for positions past the end of the text.
            mY1 = Mid(mBuddist, 1, 1)
            mY2 = Mid(mBuddist, 2, 1)
            mY3 = Mid(mBuddist, 3, 1)
            mY4 = Mid(mBuddist, 4, 1)

            ' Each digit goes into its own variable so the template can place every digit in a
            ' separate box.
            mReport("D1") = mDStrB
            mReport("D2") = mDStrA
            mReport("M1") = mMStrB
            mReport("M2") = mMStrA
            mReport("Y1") = mY1
            mReport("Y2") = mY2
            mReport("Y3") = mY3
            mReport("Y4") = mY4

            'ทำการเชื่อมข้อมูลจากตาราง Data Set เข้ากับ Data Report
            mReport.RegData(mDs)

            ' The same bound data opens either in the designer or in the preview, depending on the
            ' checkbox.
            If CheckBoxDesign.Checked = True Then
                mReport.Design()
            Else
                'แสดงรายงาน ก่อนการพิมพ์ดูจริง (หน้าจอ Print Preview)
                mReport.Show()
            End If

            myConn.Close()
            'สินสุดการทำงาน"""""""""""""""""""""""""""""""""""""""""""""""

        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor.Current = Cursors.Default
            myConn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Looks up the payee only when something was typed. ShowRcode repeats the empty check itself.
    ''' </summary>
    Private Sub TxtRcode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRcode.Leave
        If TxtRcode.Text.Length > 0 Then
            ShowRcode(TxtRcode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Fills the payee code, title and name from the first Rcode row matching SeekCode. With no
    ''' match the fields are left as they were. An empty code returns before the connection is
    ''' touched.
    ''' </summary>
    Private Sub ShowRcode(ByVal SeekCode As String)
        Dim mCmd As New OleDbCommand
        Dim mSql As String
        Dim mReader As OleDbDataReader

        Try
            If SeekCode.Length = 0 Then
                Exit Sub
            End If

            With myConn
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With

            mSql = "Select * From Rcode Where Rcode=?"
            With mCmd
                .CommandType = CommandType.Text
                .CommandText = mSql
                .Connection = myConn
                .Parameters.AddWithValue("@Rcode", SeekCode)
                mReader = .ExecuteReader
            End With

            mReader.Read()
            If mReader.HasRows Then
                ' The code box is overwritten with the value stored in the row that was found.
                TxtRcode.Text = mReader("Rcode")
                TxtRtitle.Text = mReader("Rtitle")
                TxtRname.Text = mReader("Rname")
            End If

            myConn.Close()
        Catch Ex As Exception
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opens the payee search form modally at a fixed position, then looks up myFormParameterStrA.
    ''' If that value is empty, ShowRcode returns without changing anything.
    ''' </summary>
    Private Sub BtnSeekrcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekrcode.Click
        Dim mFrm As New Frm_seekrcode
        With mFrm
            .Location = New Point(159, 101)
        End With
        mFrm.ShowDialog(Me)
        ShowRcode(myFormParameterStrA)
    End Sub

End Class
