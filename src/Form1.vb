' Builds a grouped report from table1 of an Access database into the dgv grid. Picking a radio
' button sets groupColumn, and Button1 then reads that column's distinct values into list1 and
' calls liste. When st is checked, liste queries table1 once per value, adds the matching rows
' followed by a Subtotal row, and ends with a Grand Total row. R5, r6 and r7 pick sum, average or
' record count, and Ch8 to Ch11 pick which of four numeric fields are totalled; with st unchecked
' every row is listed without totals.
Imports System.Data.OleDb

Public Class Form1
    Dim dr As System.Data.OleDb.OleDbDataReader
    Dim ad As New System.Data.OleDb.OleDbDataAdapter
    Dim cmd As New System.Data.OleDb.OleDbCommand
    Dim ds As New DataSet
    Dim dt As DataTable
    Dim qr As String
    Dim en As Integer
    ''' <summary>
    ''' One connection, to subtotal.mdb in the application's startup folder through the ACE OLE DB
    ''' provider, shared by cmd and by Button1's own command; each user opens it and closes it
    ''' again, so it is expected to be closed between reads.
    ''' </summary>
    Dim connect As OleDbConnection = New OleDbConnection("Provider=Microsoft.ace.OLEDB.12.0;" & _
                                   "Data Source=" + System.Windows.Forms.Application.StartupPath + "\subtotal.mdb;")
    ''' <summary>
    ''' Distinct, uppercased values of groupColumn, filled by Button1_Click; liste does nothing at
    ''' all while this list is empty.
    ''' </summary>
    Public list1 As New List(Of String)
    ''' <summary>
    ''' Stays Nothing until one of the six radio buttons is checked.
    ''' </summary>
    Public groupColumn As String
    ''' <summary>
    ''' Refills dgv from table1; callers must fill list1 first, since each entry becomes one group
    ''' and one Subtotal row.
    ''' </summary>
    Private Sub liste()
        Try
            If list1.Count > 0 Then
                ' Empties the DataSet once per run, so the "trf" table below keeps growing across
                ' the groups of this run but not across runs.
                ds.Clear()
                If dgv.RowCount > 0 Then
                    dgv.Rows.Clear()
                End If
                cmd.Connection = connect

                Dim totalm1 As Double = 0
                Dim totalm2 As Double = 0
                Dim totalm3 As Double = 0
                Dim totalm4 As Double = 0

                ' All four counters rise together on every row read, so they always hold the same
                ' value: the number of rows shown across all groups.
                Dim totaln1 As Integer = 0
                Dim totaln2 As Integer = 0
                Dim totaln3 As Integer = 0
                Dim totaln4 As Integer = 0
                ' groupColumn is placed straight into the SQL text, so it must hold a column name. The
                ' radio button handlers only ever set fixed names.
                If st.Checked = True Then
                    For i As Integer = 0 To list1.Count - 1

                        ' A date group is matched with LIKE, every other column with equality; OLE
                        ' DB binds the ? by position, so the name "@value" plays no part in
                        ' matching.
                        If groupColumn = "datee" Then
                            cmd.CommandText = "select * from table1 where datee like ? order by datee"
                        Else
                            cmd.CommandText = "select * from table1 where " + groupColumn + " = ? order by " + groupColumn + " "
                        End If
                        cmd.Parameters.Clear()
                        cmd.Parameters.AddWithValue("@value", list1.Item(i))
                        ad = New OleDbDataAdapter()
                        ad.SelectCommand = cmd
                        ad.Fill(ds, "trf")
                        If (cmd.Connection.State = ConnectionState.Closed) Then
                            cmd.Connection.Open()
                        End If
                        en = ds.Tables("trf").Rows.Count() - 1
                        ' The reader is opened on the same command after Fill; CloseConnection
                        ' ties the connection to the reader, and the connection is also closed
                        ' explicitly after the group.
                        Dim dre As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)

                        Dim sm1 As Double = 0
                        Dim sm2 As Double = 0
                        Dim sm3 As Double = 0
                        Dim sm4 As Double = 0

                        Dim sn1 As Integer = 0
                        Dim sn2 As Integer = 0
                        Dim sn3 As Integer = 0
                        Dim sn4 As Integer = 0

                        While dre.Read()
                            totaln1 += 1
                            totaln2 += 1
                            totaln3 += 1
                            totaln4 += 1
                            ' Cells go to grid columns 0 to 10 in this order, with field 3 placed
                            ' before field 2, so grid column 4 holds field 5, column 7 field 8,
                            ' column 9 field 10 and column 10 field 11; the Subtotal and Grand
                            ' Total rows below rely on this layout.
                            Dim row As String() = New String() {dre.GetDateTime(1), dre.GetString(3), dre.GetString(2), _
                                                                dre.GetString(4), dre.GetDouble(5), dre.GetString(6), _
                                                                dre.GetString(7), dre.GetDouble(8), dre.GetString(9), _
                                                                dre.GetDouble(10), dre.GetDouble(11)}
                            dgv.Rows.Add(row)

                            sn1 += 1
                            sn2 += 1
                            sn3 += 1
                            sn4 += 1


                            ' Ch10 totals field 8 into sm1, Ch8 field 11 into sm2, Ch9 field 10
                            ' into sm3 and Ch11 field 5 into sm4; an unchecked box leaves its sum
                            ' at 0.
                            If Ch10.Checked = True Then
                                If R5.Checked = True Then
                                    ' Format turns the value into text rounded to two decimals and
                                    ' the + converts it back to a number, so each value is rounded
                                    ' before it is added; 2.468 adds 2.47.
                                    sm1 = Format(dre.GetDouble(8), "0.00") + sm1
                                ElseIf r6.Checked = True Then
                                    sm1 = Format(dre.GetDouble(8), "0.00") + sm1
                                ElseIf r7.Checked = True Then
                                    ' In COUNT mode the row shows sn1, the record count, whichever
                                    ' columns are checked.
                                    sm1 = sn1
                                End If
                            End If
                            If Ch8.Checked = True Then
                                If R5.Checked = True Then
                                    sm2 = Format(dre.GetDouble(11), "0.00") + sm2
                                ElseIf r6.Checked = True Then
                                    sm2 = Format(dre.GetDouble(11), "0.00") + sm2
                                ElseIf r7.Checked = True Then
                                    sm2 = sn2
                                End If
                            End If
                            If Ch9.Checked = True Then
                                If R5.Checked = True Then
                                    sm3 = Format(dre.GetDouble(10), "0.00") + sm3
                                ElseIf r6.Checked = True Then
                                    sm3 = Format(dre.GetDouble(10), "0.00") + sm3
                                ElseIf r7.Checked = True Then
                                    sm3 = sn3
                                End If
                            End If
                            If Ch11.Checked = True Then
                                If R5.Checked = True Then
                                    sm4 = Format(dre.GetDouble(5), "0.00") + sm4
                                ElseIf r6.Checked = True Then
                                    sm4 = Format(dre.GetDouble(5), "0.00") + sm4
                                ElseIf r7.Checked = True Then
                                    sm4 = sn4
                                End If
                            End If

                            ' Same choices as the per-group sums, but these totals are never
                            ' reset, so they run over every group.
                            If Ch10.Checked = True Then
                                If R5.Checked = True Then
                                    totalm1 = Format(dre.GetDouble(8), "0.00") + totalm1
                                ElseIf r6.Checked = True Then
                                    totalm1 = Format(dre.GetDouble(8), "0.00") + totalm1
                                ElseIf r7.Checked = True Then
                                    totalm1 = totaln1
                                End If
                            End If
                            If Ch8.Checked = True Then
                                If R5.Checked = True Then
                                    totalm2 = Format(dre.GetDouble(11), "0.00") + totalm2
                                ElseIf r6.Checked = True Then
                                    totalm2 = Format(dre.GetDouble(11), "0.00") + totalm2
                                ElseIf r7.Checked = True Then
                                    totalm2 = totaln2
                                End If
                            End If
                            If Ch9.Checked = True Then
                                If R5.Checked = True Then
                                    totalm3 = Format(dre.GetDouble(10), "0.00") + totalm3
                                ElseIf r6.Checked = True Then
                                    totalm3 = Format(dre.GetDouble(10), "0.00") + totalm3
                                ElseIf r7.Checked = True Then
                                    totalm3 = totaln3
                                End If
                            End If
                            If Ch11.Checked = True Then
                                If R5.Checked = True Then
                                    totalm4 = Format(dre.GetDouble(5), "0.00") + totalm4
                                ElseIf r6.Checked = True Then
                                    totalm4 = Format(dre.GetDouble(5), "0.00") + totalm4
                                ElseIf r7.Checked = True Then
                                    totalm4 = totaln4
                                End If
                            End If
                        End While
                        ' Average mode divides each group sum by the group's row count; field-8
                        ' values 10 and 20 give sm1 = 30, sn1 = 2, and 15.00 is shown in column 7.
                        ' A column whose box is unchecked shows 0.00, and a group with no rows
                        ' would divide 0 by 0.
                        If r6.Checked = True Then
                            dgv.Rows.Add("Subtotal", list1.Item(i), "", "", Format((sm4 / sn4), "### ### ### ##0.00"), "", "", _
                                          Format((sm1 / sn1), "### ### ### ##0.00"), "", Format((sm3 / sn3), "### ### ### ##0.00"), Format((sm2 / sn2), "### ### ### ##0.00"))
                        ElseIf r7.Checked = True Then
                            ' Count mode writes only the group's row count, in column 7, with
                            ' "Records" beside it.
                            dgv.Rows.Add("Subtotal", list1.Item(i), "", "", "", "", "", Format(sn1, "### ### ### ##0"), "Records")
                        Else
                            ' Reached for R5 and when no mode button is checked; shows the plain
                            ' sums, placed under the columns they were taken from.
                            dgv.Rows.Add("Subtotal", list1.Item(i), "", "", Format(sm4, "### ### ### ##0.00"), "", "", Format(sm1, "### ### ### ##0.00"), "", Format(sm3, "### ### ### ##0.00"), Format(sm2, "### ### ### ##0.00"))
                        End If

                        cmd.Connection.Close()

                    Next

                    ' Grand averages divide by the row count of all groups, so they weight each
                    ' row equally rather than averaging the subtotals.
                    If r6.Checked = True Then
                        dgv.Rows.Add("Grand Total", "", "", "", Format((totalm4 / totaln4), "### ### ### ##0.00"), "", "", _
                                     Format((totalm1 / totaln1), "### ### ### ##0.00"), "", Format((totalm3 / totaln3), "### ### ### ##0.00"), Format((totalm2 / totaln2), "### ### ### ##0.00"))
                    ElseIf r7.Checked = True Then
                        dgv.Rows.Add("Grand Total", "", "", "", "", "", "", Format(totaln1, "### ### ### ##0"), "Records")
                    Else
                        dgv.Rows.Add("Grand Total", "", "", "", Format(totalm4, "### ### ### ##0.00"), "", "", Format(totalm1, "### ### ### ##0.00"), "", Format(totalm3, "### ### ### ##0.00"), Format(totalm2, "### ### ### ##0.00"))
                    End If

                    ' The last row added is the Grand Total; it is styled here, while Subtotal
                    ' rows are styled by Button1_Click after this method returns.
                    For cl As Integer = 0 To dgv.Columns.Count - 1
                        dgv.Rows(dgv.Rows.Count - 1).Cells(cl).Style.BackColor = Color.Gray
                        dgv.Rows(dgv.Rows.Count - 1).Cells(cl).Style.ForeColor = Color.White
                        dgv.Rows(dgv.Rows.Count - 1).Cells(cl).Style.Font = New Font("Times New Roman", 11, FontStyle.Bold, GraphicsUnit.Point)
                    Next
                Else
                    ' Without grouping, list1 is emptied and every row of table1 is listed with no
                    ' Subtotal or Grand Total rows.
                    list1.Clear()
                    cmd.CommandText = "select * from table1"
                    cmd.Parameters.Clear()
                    ad = New OleDbDataAdapter()
                    ad.SelectCommand = cmd
                    ad.Fill(ds, "trf")
                    If (cmd.Connection.State = ConnectionState.Closed) Then
                        cmd.Connection.Open()
                    End If
                    en = ds.Tables("trf").Rows.Count() - 1
                    Dim drs As OleDbDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
                    While drs.Read()
                        totaln1 += 1
                        totaln2 += 1
                        totaln3 += 1
                        totaln4 += 1
                        Dim rows As String() = New String() {drs.GetDateTime(1), drs.GetString(3), drs.GetString(2), _
                                                            drs.GetString(4), drs.GetDouble(5), drs.GetString(6), _
                                                            drs.GetString(7), drs.GetDouble(8), drs.GetString(9), _
                                                            drs.GetDouble(10), drs.GetDouble(11)}
                        dgv.Rows.Add(rows)
                    End While
                    cmd.Connection.Close()
                End If
            End If
        Catch ex As Exception
            ' Any failure, including a cell of an unexpected type or a null field read with
            ' GetString or GetDouble, stops the run, closes the shared connection and shows the
            ' message with the exception text; rows already added stay in the grid.
            connect.Close()
            MsgBox("erreur d'acces au base de donnée" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Gathers the group values for the current groupColumn, rebuilds the grid through liste, then
    ''' colours the Subtotal rows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim groupCommand As OleDbCommand
        Dim data1 As OleDbDataReader
        Dim groupQuery As String
        Dim val1 As String
        Try
            If list1.Count > 0 Then
                list1.Clear()
            End If
            connect.Open()
            ' The column name is joined into the text; while groupColumn is still Nothing the
            ' statement has no column, the provider rejects it, and the Catch below shows the
            ' error.
            groupQuery = "select " & groupColumn & " from table1 "
            groupCommand = New OleDbCommand(groupQuery, connect)
            data1 = groupCommand.ExecuteReader()
            While data1.Read()
                ' Values are uppercased before the duplicate check, so "abc" and "ABC" make one
                ' group, "ABC", and liste later filters by that uppercased text; empty values are
                ' not added, and list1 keeps the order in which values are first read.
                val1 = UCase(data1.Item(0))
                If Not list1.Contains(val1) And data1.Item(0) <> Nothing Then
                    list1.Add(val1)
                End If
            End While
            dgv.Sort(dgv.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
            connect.Close()
        Catch ex As Exception
            connect.Close()
            MsgBox("erreur d'acces au base de donnée" & vbNewLine & ex.Message)
            Exit Sub
        End Try
        ' Only reached when the read succeeded, because the Catch leaves with Exit Sub.
        liste()

        ' Finds Subtotal rows by the label liste writes in column 0 and styles every cell of them;
        ' the Grand Total row was already styled inside liste.
        For i As Integer = 0 To dgv.Rows.Count - 1
            For j As Integer = 0 To dgv.Columns.Count - 1
                If dgv.Rows(i).Cells(0).Value = "Subtotal" Then
                    dgv.Rows(i).Cells(j).Style.BackColor = Color.LightSlateGray
                    dgv.Rows(i).Cells(j).Style.ForeColor = Color.WhiteSmoke
                    dgv.Rows(i).Cells(j).Style.Font = New Font("Times New Roman", 11, FontStyle.Bold, GraphicsUnit.Point)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the button being cleared, so each handler sets groupColumn only
    ''' when its own button becomes checked; the last checked button wins.
    ''' </summary>
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        If RadioButton6.Checked Then
            groupColumn = "datee"
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            groupColumn = "vendeur"
        End If
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked Then
            groupColumn = "DESCRIPTION_ARTICLE"
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked Then
            groupColumn = "MAG"
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            groupColumn = "zisE"
        End If
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked Then
            groupColumn = "PACK_TYPE"
        End If
    End Sub

    ''' <summary>
    ''' Starting the label at Goldenrod matters, since Timer1_Tick only moves between its four known
    ''' colours and would leave any other colour unchanged.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ste.ForeColor = Color.Goldenrod
        Timer1.Enabled = True


        dgv.ColumnHeadersDefaultCellStyle.ForeColor = Color.DarkOliveGreen
        dgv.ColumnHeadersDefaultCellStyle.BackColor = Color.BurlyWood
        dgv.EnableHeadersVisualStyles = False
        dgv.ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Moves the first character to the end on every tick, scrolling the label; "ABC" becomes
        ' "BCA".
        ste.Text = Mid(ste.Text, 2) + Mid(ste.Text, 1, 1)
        ' Cycles Goldenrod, Green, Tomato, LightCoral and back to Goldenrod, one step per tick.
        If ste.ForeColor = Color.Goldenrod Then
            ste.ForeColor = Color.Green
        ElseIf ste.ForeColor = Color.Green Then
            ste.ForeColor = Color.Tomato
        ElseIf ste.ForeColor = Color.Tomato Then
            ste.ForeColor = Color.LightCoral
        ElseIf ste.ForeColor = Color.LightCoral Then
            ste.ForeColor = Color.Goldenrod
        End If
    End Sub

    ''' <summary>
    ''' The three group boxes follow st: their options matter only when grouping is on, so they are
    ''' disabled while st is unchecked.
    ''' </summary>
    Private Sub st_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles st.CheckedChanged
        If st.Checked = False Then
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
        Else
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
        End If
    End Sub
End Class
