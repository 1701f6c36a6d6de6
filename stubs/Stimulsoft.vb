' Stand-in for the Stimulsoft report engine (StiReport), which can't be had here: not the real
' renderer. It loads the layout file and, instead of rendering it, opens a plain window that shows
' the layout's name, the variables the code set and the rows of every registered table, so a user
' sees what would print. Show opens it as the preview, Design as the designer.
Namespace Global.Stimulsoft.Report

    Public Enum StiReportLanguageType
        CSharp
        VB
    End Enum

    Public Class StiReport

        Private mFileName As String = ""
        Private ReadOnly mVariables As New Specialized.OrderedDictionary
        Private ReadOnly mTables As New List(Of DataTable)

        Public Property ScriptLanguage As StiReportLanguageType

        ''' <summary>Reads the layout; a missing file throws, as the engine does.</summary>
        Public Sub Load(ByVal path As String)
            IO.File.ReadAllText(path)
            mFileName = path
        End Sub

        ''' <summary>There is no report script to compile.</summary>
        Public Sub Compile()
        End Sub

        Default Public Property Item(ByVal name As String) As Object
            Get
                Return mVariables(name)
            End Get
            Set(ByVal value As Object)
                mVariables(name) = value
            End Set
        End Property

        Public Sub RegData(ByVal data As DataSet)
            For Each mTable As DataTable In data.Tables
                mTables.Add(mTable)
            Next
        End Sub

        Public Sub Show()
            ShowWindow("Preview")
        End Sub

        Public Sub Design()
            ShowWindow("Designer")
        End Sub

        Private Sub ShowWindow(ByVal kind As String)
            Dim mName As String = mFileName.Substring(mFileName.LastIndexOfAny({"\"c, "/"c}) + 1)
            Dim mWindow As New Form With {.Name = "StiReport" & kind, .Text = kind & " - " & mName, .Size = New Size(800, 600)}
            Dim mLines As New List(Of String) From {"Layout: " & mName}
            For Each mEntry As DictionaryEntry In mVariables
                mLines.Add(mEntry.Key & " = " & Convert.ToString(mEntry.Value))
            Next
            Dim mTabs As New TabControl With {.Name = "Tables", .Dock = DockStyle.Fill}
            For Each mTable As DataTable In mTables
                Dim mPage As New TabPage(mTable.TableName)
                mPage.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .DataSource = mTable})
                mTabs.TabPages.Add(mPage)
            Next
            mWindow.Controls.Add(mTabs)
            mWindow.Controls.Add(New TextBox With {.Name = "Variables", .Multiline = True, .ReadOnly = True,
                .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Top, .Height = 160,
                .Text = String.Join(Environment.NewLine, mLines)})
            mWindow.Show()
        End Sub
    End Class
End Namespace
