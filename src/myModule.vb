Imports System.Data.OleDb
Imports System.Globalization

''' <summary>
''' The state every form shares, read from the settings at start, and the helpers the forms call
''' for dates, running numbers and amounts in words.
''' </summary>
Public Module myModule

    Public myConn As New OleDbConnection
    Public myStrConn As String
    Public myUserCode As String
    Public myUserName As String
    Public myCompanyName As String
    Public myReportPath As String
    Public myDesignPath As String
    Public myRunDoc As String
    Public myClearText As String
    Public mySeekauto As String
    ''' <summary>What a lookup dialog hands back to its caller; "" when nothing was chosen.</summary>
    Public myFormParameterStrA As String = ""

    Private ReadOnly mThaiDigits() As String = {"", "หนึ่ง", "สอง", "สาม", "สี่", "ห้า", "หก", "เจ็ด", "แปด", "เก้า"}
    Private ReadOnly mThaiPlaces() As String = {"", "สิบ", "ร้อย", "พัน", "หมื่น", "แสน"}
    Private ReadOnly mEngOnes() As String = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    Private ReadOnly mEngTens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}
    Private ReadOnly mEngScales() As String = {"", " Thousand", " Million", " Billion", " Trillion"}

    ''' <summary>Reads the settings; the folders are relative to the program's folder.</summary>
    Public Sub ReadSettings()
        Dim mFolder As String = AppDomain.CurrentDomain.BaseDirectory
        With My.Settings
            myStrConn = .ConnectionString
            myUserCode = .UserCode
            myUserName = .UserName
            myCompanyName = .CompanyName
            myReportPath = IO.Path.Combine(mFolder, .ReportPath)
            myDesignPath = IO.Path.Combine(mFolder, .DesignPath)
            myRunDoc = .RunDoc
            myClearText = .ClearText
            mySeekauto = .Seekauto
        End With
    End Sub

    ''' <summary>Opens the database, creating the tables that are missing from Schema.sql.</summary>
    Public Sub OpenDatabase()
        Dim mComm As New OleDbCommand
        With myConn
            If .State = ConnectionState.Open Then .Close()
            .ConnectionString = myStrConn
            .Open()
        End With
        With mComm
            .CommandType = CommandType.Text
            .CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql"))
            .Connection = myConn
            .ExecuteNonQuery()
        End With
        myConn.Close()
    End Sub

    ''' <summary>A date as the SQL stores it between quotes: yyyy-MM-dd in Christian-era digits.</summary>
    Public Function CheckDate(ByVal mDate As Date) As String
        Return mDate.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The same date text as CheckDate, with its own quotes, for = and Between.</summary>
    Public Function SeekDate(ByVal mDate As Date) As String
        Return "'" & CheckDate(mDate) & "'"
    End Function

    Public Function Timenow() As String
        Return Now.ToString("HH:mm", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>The running number that follows a document or payee code's prefix.</summary>
    Public Function RunDigit(ByVal mNumber As Object) As String
        Return CLng(mNumber).ToString("000000", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>An amount in Thai words as written on cheques, e.g. 25900.75 gives
    ''' สองหมื่นห้าพันเก้าร้อยบาทเจ็ดสิบห้าสตางค์.</summary>
    Public Function ThaiBaht(ByVal mAmount As Object) As String
        Dim mBaht As Decimal
        Dim mSatang As Integer
        SplitAmount(mAmount, mBaht, mSatang)
        Dim mText As String = ""
        If mBaht > 0 Then mText = ThaiNumber(mBaht.ToString(CultureInfo.InvariantCulture)) & "บาท"
        If mSatang > 0 Then
            mText &= ThaiNumber(mSatang.ToString(CultureInfo.InvariantCulture)) & "สตางค์"
        Else
            mText &= "ถ้วน"
        End If
        Return mText
    End Function

    ''' <summary>An amount in English words, e.g. 25900.75 gives
    ''' Twenty Five Thousand Nine Hundred Baht Seventy Five Satang.</summary>
    Public Function EngBaht(ByVal mAmount As Object) As String
        Dim mBaht As Decimal
        Dim mSatang As Integer
        SplitAmount(mAmount, mBaht, mSatang)
        Dim mText As String = ""
        If mBaht > 0 Then mText = EngNumber(mBaht) & " Baht "
        If mSatang > 0 Then
            mText &= EngNumber(mSatang) & " Satang"
        Else
            mText &= "Only"
        End If
        Return mText
    End Function

    ''' <summary>Baht and satang of an amount; satang are its two decimals, rounded.</summary>
    Private Sub SplitAmount(ByVal mAmount As Object, ByRef mBaht As Decimal, ByRef mSatang As Integer)
        Dim mValue As Decimal = Math.Round(CDec(mAmount), 2, MidpointRounding.AwayFromZero)
        mBaht = Decimal.Truncate(mValue)
        mSatang = CInt((mValue - mBaht) * 100)
    End Sub

    ''' <summary>Reads whole digits in Thai; ล้าน follows every group of six digits but the last.</summary>
    Private Function ThaiNumber(ByVal mDigits As String) As String
        Dim mText As String = ""
        Dim mHigher As Boolean = False
        For i As Integer = 0 To mDigits.Length - 1
            Dim mDigit As Integer = AscW(mDigits(i)) - AscW("0"c)
            Dim mPlace As Integer = (mDigits.Length - 1 - i) Mod 6
            If mDigit > 0 Then
                If mPlace = 1 And mDigit = 1 Then
                    mText &= "สิบ"
                ElseIf mPlace = 1 And mDigit = 2 Then
                    mText &= "ยี่สิบ"
                ElseIf mPlace = 0 And mDigit = 1 And mHigher Then
                    mText &= "เอ็ด"
                Else
                    mText &= mThaiDigits(mDigit) & mThaiPlaces(mPlace)
                End If
                mHigher = True
            End If
            If mPlace = 0 And i < mDigits.Length - 1 Then mText &= "ล้าน"
        Next
        Return mText
    End Function

    ''' <summary>Reads a whole number in English, three digits at a time.</summary>
    Private Function EngNumber(ByVal mNumber As Decimal) As String
        Dim mText As String = ""
        Dim mScale As Integer = 0
        Do While mNumber > 0
            Dim mGroup As Integer = CInt(mNumber Mod 1000)
            If mGroup > 0 Then mText = Trim(EngHundreds(mGroup) & mEngScales(mScale) & " " & mText)
            mNumber = Decimal.Truncate(mNumber / 1000)
            mScale += 1
        Loop
        Return mText
    End Function

    Private Function EngHundreds(ByVal mNumber As Integer) As String
        Dim mText As String = ""
        If mNumber >= 100 Then mText = mEngOnes(mNumber \ 100) & " Hundred "
        mNumber = mNumber Mod 100
        If mNumber >= 20 Then
            mText &= mEngTens(mNumber \ 10) & " " & mEngOnes(mNumber Mod 10)
        Else
            mText &= mEngOnes(mNumber)
        End If
        Return Trim(mText)
    End Function
End Module
