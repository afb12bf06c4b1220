Imports System.IO
Imports System.Reflection
Imports WindowsApplication1

' Each test works Form1's controls as a user would and reads the grid.
' The figures come from src/subtotal.mdb, the data file that the build copies beside the program.
<TestFixture>
Public Class Form1Tests
    ''' <summary>
    ''' The Form1 under test; each SetUp makes a new one and TearDown closes and disposes it, so no
    ''' control state carries from one test to the next.
    ''' </summary>
    Private form As Form1
    ''' <summary>
    ''' Text of the last message box the timer closed; Nothing means none has been closed since the
    ''' last reset.
    ''' </summary>
    Private message As String
    ''' <summary>
    ''' Windows Forms timer that looks for an open message box every 100 ms; it can tick while
    ''' MsgBox waits because the modal box keeps the message loop running.
    ''' </summary>
    Private closer As Timer

    ' Form1 is made as the program makes it, by My.MyApplication.OnCreateMainForm. MsgBox waits for
    ' the user: a timer keeps the message box's text and closes it.
    <SetUp>
    Public Sub ShowForm1()
        ' MyApplication is looked up by name in Form1's assembly; the True argument lets
        ' CreateInstance use a non-public constructor.
        Dim start As Type = GetType(Form1).Assembly.GetType("WindowsApplication1.My.MyApplication")
        Dim app As Object = Activator.CreateInstance(start, True)
        ' OnCreateMainForm and MainForm are non-public instance members, so both are reached with
        ' NonPublic and Instance flags; the call must come first, since it is what sets MainForm.
        start.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        form = CType(start.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app), Form1)
        form.Show()
        ' Processes pending window messages so the shown form has settled before the test touches
        ' any control.
        Application.DoEvents()
        message = Nothing
        closer = New Timer() With {.Interval = 100}
        AddHandler closer.Tick, AddressOf CloseMessageBox
        ' The timer runs for the whole test, so a MsgBox raised by any click is closed without a
        ' user.
        closer.Start()
    End Sub

    Private Sub CloseMessageBox(ByVal sender As Object, ByVal e As EventArgs)
        For Each open As Form In Application.OpenForms
            ' Matches the box by type name and reads its private msgbox_text field through
            ' reflection; Exit For closes one box per tick, so a second box would wait for a later
            ' tick.
            If open.GetType().Name = "MessageBoxForm" Then
                message = CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                open.Close()
                Exit For
            End If
        Next
    End Sub

    <TearDown>
    Public Sub CloseForm1()
        ' Disposing stops the timer, so no tick runs once the form is gone; the next SetUp starts
        ' a new timer.
        closer.Dispose()
        form.Close()
        form.Dispose()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Passing True searches inside containers such as group boxes; a missing name makes (0)
        ' throw, which fails the test.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Sub Check(ByVal ParamArray names As String())
        For Each name As String In names
            ' Setting Checked raises CheckedChanged as a user's click would.
            Find(Of CheckBox)(name).Checked = True
        Next
    End Sub

    ' Clicks "Dawnald" and returns the grid's rows, each as its cells' trimmed text joined with |.
    Private Function Dawnald() As List(Of String)
        ' PerformClick runs the click handler before returning; a MsgBox inside it blocks until
        ' the timer closes it.
        Find(Of Button)("Button1").PerformClick()
        Dim rows As New List(Of String)
        For Each row As DataGridViewRow In Find(Of DataGridView)("dgv").Rows
            ' CStr turns an empty cell into "", so blank columns show as adjacent bars, as in
            ' "Subtotal|ALI|||130,00".
            rows.Add(String.Join("|", row.Cells.Cast(Of DataGridViewCell)().Select(Function(cell) Trim(CStr(cell.Value)))))
        Next
        Return rows
    End Function

    Private Shared Function Totals(ByVal rows As List(Of String)) As List(Of String)
        ' Summary rows are told apart only by the text of their first cell.
        Return rows.Where(Function(row) row.StartsWith("Subtotal|") OrElse row.StartsWith("Grand Total|")).ToList()
    End Function

    <Test>
    Public Sub StartStylesTheHeadersAndTheTimerScrollsTheTitle()
        Dim grid As DataGridView = Find(Of DataGridView)("dgv")
        Assert.AreEqual(Color.BurlyWood, grid.ColumnHeadersDefaultCellStyle.BackColor)
        Assert.AreEqual(Color.DarkOliveGreen, grid.ColumnHeadersDefaultCellStyle.ForeColor)

        Dim title As Label = Find(Of Label)("ste")
        Dim cycle As Color() = {Color.Goldenrod, Color.Green, Color.Tomato, Color.LightCoral}
        Dim text As String = title.Text
        ' IndexOf gives -1 for a colour outside the cycle, which the next assertion catches.
        Dim colour As Integer = Array.IndexOf(cycle, title.ForeColor)
        Assert.That(colour, Iz.AtLeast(0), "Load leaves the title in the timer's colour cycle")
        Dim until As Date = Now.AddSeconds(5)
        ' Pumps messages for up to five seconds, sleeping 10 ms per pass, until the timer changes
        ' the title.
        While title.Text = text AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        ' One tick moves the first character to the end ("ABC" becomes "BCA") and steps the
        ' colour, wrapping from LightCoral at index 3 to Goldenrod, since (3 + 1) Mod 4 = 0.
        Assert.AreEqual(Mid(text, 2) & Left(text, 1), title.Text)
        Assert.AreEqual(cycle((colour + 1) Mod 4), title.ForeColor)
    End Sub

    <Test>
    Public Sub SumByCustomerGroupsWithoutRegardToCaseAndAddsEveryValueColumn()
        Check("Ch8", "Ch9", "Ch10", "Ch11")
        ' Differently cased spellings of one customer fall in one group whose label is
        ' upper-cased; its quantities add up as 10 + 20 + 100 = 130,00.
        Assert.AreEqual({
            "02/03/2026|Ali|A100|Ciment|10|L|M1|1200|SAC|1000|200",
            "05/03/2026|ALI|A100|Ciment|20|L|M1|2400|SAC|2000|400",
            "09/03/2026|ali|D400|Brique|100|S|M3|3600|PALETTE|3000|600",
            "Subtotal|ALI|||130,00|||7 200,00||6 000,00|1 200,00",
            "02/03/2026|Karim|B200|Sable|5|M|M2|600|VRAC|500|100",
            "09/03/2026|Karim|B200|Sable|3|M|M1|360|SAC|300|60",
            "Subtotal|KARIM|||8,00|||960,00||800,00|160,00",
            "05/03/2026|Samir|C300|Gravier|8|S|M2|960|VRAC|800|160",
            "12/03/2026|Samir|C300|Gravier|2,5|S|M2|300,6|VRAC|250,5|50,1",
            "Subtotal|SAMIR|||10,50|||1 260,60||1 050,50|210,10",
            "Grand Total||||148,50|||9 420,60||7 850,50|1 570,10"}, Dawnald())

        Dim grid As DataGridView = Find(Of DataGridView)("dgv")
        ' Index 3 is the first subtotal and index 10 the grand total, in the order of the expected
        ' rows above; index 4, a record, has no colour of its own.
        Assert.AreEqual(Color.LightSlateGray, grid.Rows(3).Cells(5).Style.BackColor)
        Assert.AreEqual(Color.Gray, grid.Rows(10).Cells(5).Style.BackColor)
        Assert.AreEqual(Color.Empty, grid.Rows(4).Cells(5).Style.BackColor)

        ' Amounts of 1000 or more add up under a culture that groups digits with commas.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' Only the decimal mark follows en-US; the expected text keeps a space between
            ' thousands.
            Assert.AreEqual("Grand Total||||148.50|||9 420.60||7 850.50|1 570.10", Dawnald().Last())
        Finally
            ' Restored in Finally so a failed assertion does not leave en-US set for later tests.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Test>
    Public Sub AverageByDateAveragesTheChosenColumnsOnly()
        Find(Of RadioButton)("RadioButton6").Checked = True
        Find(Of RadioButton)("r6").Checked = True
        Check("Ch9", "Ch10")
        Dim rows As List(Of String) = Dawnald()
        ' 7 records, one subtotal for each of the 4 dates, and the grand total.
        Assert.AreEqual(12, rows.Count)
        ' Unchecked columns show 0,00; on 02/03 the two amounts 1200 and 600 average to 900,00,
        ' and the grand total is 9 420,60 / 7 = 1 345,80.
        Assert.AreEqual({
            "Subtotal|02/03/2026|||0,00|||900,00||750,00|0,00",
            "Subtotal|05/03/2026|||0,00|||1 680,00||1 400,00|0,00",
            "Subtotal|09/03/2026|||0,00|||1 980,00||1 650,00|0,00",
            "Subtotal|12/03/2026|||0,00|||300,60||250,50|0,00",
            "Grand Total||||0,00|||1 345,80||1 121,50|0,00"}, Totals(rows))
    End Sub

    <Test>
    Public Sub CountByWarehouseCountsTheRecords()
        Find(Of RadioButton)("RadioButton4").Checked = True
        Find(Of RadioButton)("r7").Checked = True
        Check("Ch10")
        ' Warehouse M1 holds three records, M2 three and M3 one; the count sits in the eighth
        ' column, followed by "Records".
        Assert.AreEqual({
            "Subtotal|M1||||||3|Records||",
            "Subtotal|M2||||||3|Records||",
            "Subtotal|M3||||||1|Records||",
            "Grand Total|||||||7|Records||"}, Totals(Dawnald()))
    End Sub

    <Test>
    Public Sub EachGroupingColumnGivesOneSubtotalPerValue()
        Dim groups As New Dictionary(Of String, String()) From {
            {"RadioButton3", {"CIMENT", "SABLE", "GRAVIER", "BRIQUE"}},
            {"RadioButton1", {"L", "M", "S"}},
            {"RadioButton5", {"SAC", "VRAC", "PALETTE"}}}
        For Each group As KeyValuePair(Of String, String()) In groups
            Find(Of RadioButton)(group.Key).Checked = True
            Dim rows As List(Of String) = Dawnald()
            ' 7 records, one subtotal for each distinct value and one grand total; four products
            ' therefore give 12 rows.
            Assert.AreEqual(7 + group.Value.Length + 1, rows.Count, group.Key)
            ' Subtotal labels are upper-cased and appear in the listed order.
            Assert.AreEqual(group.Value, Totals(rows).Where(Function(row) row.StartsWith("Subtotal|")).Select(Function(row) row.Split("|"c)(1)), group.Key)
        Next
    End Sub

    <Test>
    Public Sub WithoutSubTotalEveryRecordIsListed()
        Find(Of CheckBox)("st").Checked = False
        Dim rows As List(Of String) = Dawnald()
        Assert.AreEqual(7, rows.Count)
        Assert.IsEmpty(Totals(rows))
        Assert.AreEqual("02/03/2026|Ali|A100|Ciment|10|L|M1|1200|SAC|1000|200", rows(0))
        ' Without totals the values keep their stored text, so 2,5 is not padded to 2,50.
        Assert.AreEqual("12/03/2026|Samir|C300|Gravier|2,5|S|M2|300,6|VRAC|250,5|50,1", rows(6))
    End Sub

    <Test>
    Public Sub SubTotalBoxEnablesTheOptionGroups()
        Dim st As CheckBox = Find(Of CheckBox)("st")
        Dim boxes As GroupBox() = {Find(Of GroupBox)("GroupBox1"), Find(Of GroupBox)("GroupBox2"), Find(Of GroupBox)("GroupBox3")}
        st.Checked = False
        Assert.That(boxes.All(Function(box) Not box.Enabled))
        st.Checked = True
        Assert.That(boxes.All(Function(box) box.Enabled))
    End Sub

    ' Clicks "Dawnald" with one field of the third record emptied in the database, which is put back
    ' afterwards.
    Private Function DawnaldWithEmpty(ByVal column As String) As List(Of String)
        ' The data file is a DataSet in XML, read and written with DataSet.ReadXml and WriteXml.
        Dim file As String = Path.Combine(Application.StartupPath, "subtotal.mdb")
        ' The original bytes are kept so the restore is exact, whatever WriteXml would produce.
        Dim original As Byte() = IO.File.ReadAllBytes(file)
        Dim data As New DataSet()
        data.ReadXml(file)
        data.Tables("table1").Rows(2)(column) = DBNull.Value
        ' WriteSchema keeps the column types, so the reread table still has its typed columns.
        data.WriteXml(file, XmlWriteMode.WriteSchema)
        Try
            Return Dawnald()
        Finally
            ' Put back in Finally, so a failing click still leaves the file intact for the next
            ' test.
            IO.File.WriteAllBytes(file, original)
        End Try
    End Function

    ' After a failed run the connection is closed, so the next run reads the whole table again.
    Private Sub AssertTheNextRunWorks()
        message = Nothing
        ' The default customer grouping gives 11 rows: 7 records, 3 subtotals and the grand total.
        Assert.AreEqual(11, Dawnald().Count, "the run after the error")
        Assert.IsNull(message)
    End Sub

    <Test>
    Public Sub AnEmptyFieldEndsTheRunWithTheMessageAndKeepsTheRowsSoFar()
        ' The run stops at the record with the empty TVA, leaving only the row added before it.
        Assert.AreEqual({"02/03/2026|Ali|A100|Ciment|10|L|M1|1200|SAC|1000|200"}, DawnaldWithEmpty("TVA"))
        Assert.That(message, Does.StartWith("erreur d'acces au base de donnée" & vbNewLine))
        ' The first line is followed by the reason.
        Assert.That(message.Length, Iz.GreaterThan(("erreur d'acces au base de donnée" & vbNewLine).Length), "the reason follows")
        AssertTheNextRunWorks()
    End Sub

    <Test>
    Public Sub AnEmptyGroupingValueEndsTheRunWithTheMessageBeforeAnyRow()
        ' An empty grouping value stops the run before the first row is added, so the grid is
        ' empty.
        Assert.IsEmpty(DawnaldWithEmpty("vendeur"))
        Assert.That(message, Does.StartWith("erreur d'acces au base de donnée" & vbNewLine))
        AssertTheNextRunWorks()
    End Sub
End Class
