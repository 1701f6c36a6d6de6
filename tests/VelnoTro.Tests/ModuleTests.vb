Imports System.Globalization
Imports System.Threading

''' <summary>The rules of myModule's helpers that the forms' SQL and cheques rest on.</summary>
Public Class ModuleTests

    <Fact>
    Public Sub Dates_are_Christian_era_text_in_Thai_culture_and_running_numbers_are_padded()
        ' th-TH defaults to the Thai Buddhist calendar, so the Christian-era 2026 expected below
        ' shows the helpers format independently of the current culture.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("th-TH")
        ' CheckDate drops the time of day. SeekDate gives the same date text wrapped in quotes for
        ' SQL.
        Assert.Equal("2026-03-05", CheckDate(#3/5/2026 4:30:00 PM#))
        Assert.Equal("'2026-03-05'", SeekDate(#3/5/2026#))
        Assert.Matches("^[0-2][0-9]:[0-5][0-9]$", Timenow())
        ' RunDigit pads to six digits whether given a Long (41 + 1 = 42) or a Double (1000.0).
        Assert.Equal("000042", RunDigit(41L + 1))
        Assert.Equal("001000", RunDigit(1000.0))
    End Sub

    <Fact>
    Public Sub ThaiBaht_reads_amounts_as_cheques_are_written()
        Assert.Equal("หนึ่งบาทถ้วน", ThaiBaht(1))
        Assert.Equal("สิบบาทถ้วน", ThaiBaht(10))
        Assert.Equal("สิบเอ็ดบาทถ้วน", ThaiBaht(11))
        Assert.Equal("ยี่สิบเอ็ดบาทถ้วน", ThaiBaht(21))
        Assert.Equal("สามสิบห้าบาทถ้วน", ThaiBaht(35))
        Assert.Equal("หนึ่งร้อยเอ็ดบาทถ้วน", ThaiBaht(101))
        Assert.Equal("หนึ่งแสนสองหมื่นสามพันสี่ร้อยห้าสิบหกบาทถ้วน", ThaiBaht(123456))
        Assert.Equal("หนึ่งล้านเอ็ดบาทถ้วน", ThaiBaht(1000001))
        Assert.Equal("ยี่สิบเอ็ดล้านบาทถ้วน", ThaiBaht(21000000))
        Assert.Equal("หนึ่งล้านล้านบาทถ้วน", ThaiBaht(1000000000000D))
        Assert.Equal("สองหมื่นห้าพันเก้าร้อยบาทเจ็ดสิบห้าสตางค์", ThaiBaht(25900.75))
        Assert.Equal("ห้าสิบสตางค์", ThaiBaht(0.5D))
        Assert.Equal("หนึ่งบาทหนึ่งสตางค์", ThaiBaht(1.005D))
    End Sub

    <Fact>
    Public Sub EngBaht_reads_amounts_in_English_words()
        Assert.Equal("One Baht Only", EngBaht(1))
        Assert.Equal("Fifteen Baht Only", EngBaht(15))
        Assert.Equal("One Hundred Twenty Baht Only", EngBaht(120))
        ' Zero groups are skipped: 2,005,000 reads the millions and then the thousands, with
        ' nothing for the empty hundreds.
        Assert.Equal("Two Million Five Thousand Baht Only", EngBaht(2005000))
        Assert.Equal("Twenty Five Thousand Nine Hundred Baht Seventy Five Satang", EngBaht(25900.75))
        ' Below one baht the words hold only the satang part, with no Baht word.
        Assert.Equal("Five Satang", EngBaht(0.05D))
    End Sub
End Class
