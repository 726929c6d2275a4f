Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class ClsClasses

    ''' <summary>
    ''' Loads every item into a three-column table and binds it to up to two combo boxes. T "0"
    ''' selects code, Arabic name and English name. T "1" selects the name for the current language
    ''' followed by the code twice. Any other T, or T "1" with a language other than the two
    ''' checked, leaves Str empty, so Fill fails and the error is rethrown.
    ''' </summary>
    Public Sub FillDataSetItems(ByRef CobBox As Object, ByRef CobBox1 As Object, ByVal T As String)
        Try

            Dim Str As String = ""

            If T = "0" Then
                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            ElseIf T = "1" Then
                If currentLanguage = "ar-Sa" Then
                    Str = "SELECT ItemName,ItemID,ItemID FROM Items"
                ElseIf currentLanguage = "en-Us" Then
                    Str = "SELECT ItemNameEng,ItemID,ItemID FROM Items"
                End If
            End If

            Dim DtAdap As SqlDataAdapter
            Dim Con As New SqlConnection(SqlConstring)
            ' The adapter is given a closed connection, so Fill opens it and closes it again; no
            ' explicit Open or Close is needed.
            DtAdap = New SqlDataAdapter(Str, Con)
            Dim Ds As New DataSet
            Dim dtbl As New DataTable
            DtAdap.Fill(Ds, "Codes")
            ' The copy table's columns are added by name only, which makes them String columns.
            ' Every bound value, the code included, therefore reaches the combo as text.
            dtbl.Columns.Add(Ds.Tables("codes").Columns(0).ColumnName)
            dtbl.Columns.Add(Ds.Tables("codes").Columns(1).ColumnName)
            dtbl.Columns.Add(Ds.Tables("codes").Columns(2).ColumnName)
            Dim drow As DataRow
            Dim drow1 As DataRow
            ' Each row is copied column by column, by the names the query returned, so the copy
            ' table has the same order and names as the query.
            For Each drow In Ds.Tables("Codes").Rows
                drow1 = dtbl.NewRow
                drow1.Item(Ds.Tables("codes").Columns(0).ColumnName) = drow.Item(Ds.Tables("codes").Columns(0).ColumnName)
                drow1.Item(Ds.Tables("codes").Columns(1).ColumnName) = drow.Item(Ds.Tables("codes").Columns(1).ColumnName)
                drow1.Item(Ds.Tables("codes").Columns(2).ColumnName) = drow.Item(Ds.Tables("codes").Columns(2).ColumnName)
                dtbl.Rows.Add(drow1)
            Next

            ' A Nothing combo is skipped, so a caller can fill just one of the two.
            If CobBox Is Nothing Then
            Else
                With CobBox
                    ' The display column is chosen by position: column 1 for "ar-Sa" and column 2
                    ' for "en-Us". Another language leaves DisplayMember as it was. The value
                    ' column is always column 0.
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = Ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .DisplayMember = Ds.Tables("codes").Columns(2).ColumnName
                    End If

                    .ValueMember = Ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = dtbl
                End With
            End If

            ' Both combos get the same table instance as DataSource. When they share one
            ' BindingContext, as controls on one form do, moving the selection in one moves it in
            ' the other.
            If CobBox1 Is Nothing Then
            Else
                With CobBox1
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = Ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .DisplayMember = Ds.Tables("codes").Columns(2).ColumnName
                    End If

                    .ValueMember = Ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = dtbl
                End With
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same load as T "0" above, with a fixed query, but any error is swallowed and the combos are
    ''' left as they were.
    ''' </summary>
    Public Sub FillDataSetItems2(ByRef CobBox As Object, ByRef CobBox1 As Object)
        Try
            Dim Str As String = "SELECT ItemID,ItemName,ItemNameEng FROM Items"

            Dim DtAdap As SqlDataAdapter
            Dim Con As New SqlConnection(SqlConstring)
            DtAdap = New SqlDataAdapter(Str, Con)
            Dim Ds As New DataSet
            Dim dtbl As New DataTable
            DtAdap.Fill(Ds, "Codes")
            dtbl.Columns.Add(Ds.Tables("codes").Columns(0).ColumnName)
            dtbl.Columns.Add(Ds.Tables("codes").Columns(1).ColumnName)
            dtbl.Columns.Add(Ds.Tables("codes").Columns(2).ColumnName)
            Dim drow As DataRow
            Dim drow1 As DataRow
            For Each drow In Ds.Tables("Codes").Rows
                drow1 = dtbl.NewRow
                drow1.Item(Ds.Tables("codes").Columns(0).ColumnName) = drow.Item(Ds.Tables("codes").Columns(0).ColumnName)
                drow1.Item(Ds.Tables("codes").Columns(1).ColumnName) = drow.Item(Ds.Tables("codes").Columns(1).ColumnName)
                drow1.Item(Ds.Tables("codes").Columns(2).ColumnName) = drow.Item(Ds.Tables("codes").Columns(2).ColumnName)
                dtbl.Rows.Add(drow1)
            Next

            If CobBox Is Nothing Then
            Else
                With CobBox
                    If currentLanguage = "ar-Sa" Then
                        .DisplayMember = Ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .DisplayMember = Ds.Tables("codes").Columns(2).ColumnName
                    End If

                    .ValueMember = Ds.Tables("codes").Columns(0).ColumnName
                    .DataSource = dtbl
                End With
            End If

            ' The second combo is bound the other way round from the first. It shows the item
            ' code, and its value is the name for the current language.
            If CobBox1 Is Nothing Then
            Else
                With CobBox1
                    .DisplayMember = Ds.Tables("codes").Columns(0).ColumnName
                    If currentLanguage = "ar-Sa" Then
                        .ValueMember = Ds.Tables("codes").Columns(1).ColumnName
                    ElseIf currentLanguage = "en-Us" Then
                        .ValueMember = Ds.Tables("codes").Columns(2).ColumnName
                    End If
                    .DataSource = dtbl
                End With
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets auto-complete lists on two combos: item codes on CobBox and item names on CobBox1. Only
    ''' items whose TypeItems is in the comma-separated Ty list are used.
    ''' </summary>
    Public Sub SetAutoCompleteT(ByRef CobBox As Object, ByRef CobBox1 As Object, ByVal Ty As String, ByVal BrID As String)
        Try
            Dim Auto As New AutoCompleteStringCollection
            Dim Auto1 As New AutoCompleteStringCollection
            Dim Str As String = ""
            Dim DtAdap As SqlDataAdapter
            DtAdap = New SqlDataAdapter(String.Empty, SqlConstring)
            ' Ty is turned into bound parameters. For example, "1,2" adds @Ty0 and @Ty1 and yields
            ' "@Ty0,@Ty1". An empty Ty yields an empty IN list, which the server rejects, and that
            ' error is rethrown.
            Dim TyList As String = BuildInList(DtAdap.SelectCommand, Ty, "Ty")
            ' The shared BranchID decides whether the branch filter is used, but the value
            ' compared is the BrID argument. A Nothing BrID is bound as "".
            If BranchID = "" Then
                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items where TypeItems in  (" & TyList & ")"
            Else

                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items where TypeItems in  (" & TyList & ") and ItemID In (Select ItemID from Quantity Where BranchID=@BrID)"
            End If
            DtAdap.SelectCommand.CommandText = Str
            ' @BrID is added in both cases, although only the filtered query text refers to it.
            DtAdap.SelectCommand.Parameters.AddWithValue("@BrID", If(BrID, ""))
            Dim Ds As New DataSet
            DtAdap.Fill(Ds)
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                Auto.Add(Ds.Tables(0).Rows(i)(0).ToString)
            Next


            ' Column 0, the item code, feeds the code list. The list is set as the combo's custom
            ' source together with SuggestAppend mode.
            With CobBox
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = Auto
            End With

            ' The name list takes column 1 for "ar-Sa" and column 2 for "en-Us". Any other
            ' language leaves CobBox1 with an empty list.
            If currentLanguage = "ar-Sa" Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto1.Add(Ds.Tables(0).Rows(i)(1).ToString)
                Next
            ElseIf currentLanguage = "en-Us" Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto1.Add(Ds.Tables(0).Rows(i)(2).ToString)
                Next
            End If

            With CobBox1
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = Auto1
            End With

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds a parameter list for an SQL IN clause. Each comma-separated entry is trimmed, and
    ''' blank entries are skipped. Each remaining value is bound as a string named Prefix plus a
    ''' running number.
    ''' </summary>
    Private Shared Function BuildInList(ByVal Cmd As SqlCommand, ByVal Values As String, ByVal Prefix As String) As String
        Dim Names As New List(Of String)
        Dim Parts() As String = If(Values, "").Split(","c)
        For i As Integer = 0 To Parts.Length - 1
            Dim V As String = Parts(i).Trim()
            If V.Length = 0 Then Continue For
            ' One pair of surrounding single quotes is stripped, and doubled quotes inside are
            ' undoubled. So 'O''Neil' binds as O'Neil, while a lone ' is kept as given.
            If V.Length >= 2 AndAlso V.StartsWith("'") AndAlso V.EndsWith("'") Then
                V = V.Substring(1, V.Length - 2).Replace("''", "'")
            End If
            ' The number comes from Names.Count rather than from i, so skipped blanks leave no
            ' gaps. For example, "a,,b" gives @Ty0 and @Ty1.
            Dim Name As String = "@" & Prefix & Names.Count.ToString()
            Cmd.Parameters.AddWithValue(Name, V)
            Names.Add(Name)
        Next
        ' The names are joined with commas for insertion into the IN parentheses. The values
        ' themselves never enter the SQL text.
        Return String.Join(",", Names)
    End Function

    ''' <summary>
    ''' Same as SetAutoCompleteT without the type filter.
    ''' </summary>
    Public Sub SetAutoComplete(ByRef CobBox As Object, ByRef CobBox1 As Object, ByVal BrID As String)
        Try
            Dim Auto As New AutoCompleteStringCollection
            Dim Auto1 As New AutoCompleteStringCollection
            Dim Str As String = ""
            If BranchID = "" Then
                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            Else

                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items Where ItemID In (Select ItemID from Quantity Where BranchID=@BrID)"
            End If
            Dim DtAdap As SqlDataAdapter
            DtAdap = New SqlDataAdapter(Str, SqlConstring)
            DtAdap.SelectCommand.Parameters.AddWithValue("@BrID", If(BrID, ""))
            Dim Ds As New DataSet
            DtAdap.Fill(Ds)
            ' Only CobBox is checked for Nothing. A Nothing CobBox1 makes the With block below
            ' fail, and that error is rethrown.
            If CobBox IsNot Nothing Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto.Add(Ds.Tables(0).Rows(i)(0).ToString)
                Next
                With CobBox
                    .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                    .AutoCompleteSource = AutoCompleteSource.CustomSource
                    .AutoCompleteCustomSource = Auto
                End With
            End If


            If currentLanguage = "ar-Sa" Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto1.Add(Ds.Tables(0).Rows(i)(1).ToString)
                Next
            ElseIf currentLanguage = "en-Us" Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto1.Add(Ds.Tables(0).Rows(i)(2).ToString)
                Next
            End If

            With CobBox1
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = Auto1
            End With

        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Three-combo variant. CobBox and CobBox1 share one code list, and CobBox2 gets the name list.
    ''' Errors are swallowed here, so a failure leaves the combos partly set.
    ''' </summary>
    Public Sub SetAutoComplete(ByRef CobBox As Object, ByRef CobBox1 As Object, ByRef CobBox2 As Object, ByVal BrID As String)
        Try
            Dim Auto As New AutoCompleteStringCollection
            Dim Auto1 As New AutoCompleteStringCollection
            Dim Str As String = ""
            If BranchID = "" Then
                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items"
            Else

                Str = "SELECT ItemID,ItemName,ItemNameEng FROM Items Where ItemID In (Select ItemID from Quantity Where BranchID=@BrID)"
            End If
            Dim DtAdap As SqlDataAdapter
            DtAdap = New SqlDataAdapter(Str, SqlConstring)
            DtAdap.SelectCommand.Parameters.AddWithValue("@BrID", If(BrID, ""))
            Dim Ds As New DataSet
            DtAdap.Fill(Ds)
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                Auto.Add(Ds.Tables(0).Rows(i)(0).ToString)
            Next


            With CobBox
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = Auto
            End With

            ' CobBox1 receives the same collection instance as CobBox, but only its custom source
            ' is set. Its AutoCompleteMode and AutoCompleteSource keep whatever values they
            ' already had.
            With CobBox1
                .AutoCompleteCustomSource = Auto
            End With

            If currentLanguage = "ar-Sa" Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto1.Add(Ds.Tables(0).Rows(i)(1).ToString)
                Next
            ElseIf currentLanguage = "en-Us" Then
                For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                    Auto1.Add(Ds.Tables(0).Rows(i)(2).ToString)
                Next
            End If

            With CobBox2
                .AutoCompleteMode = AutoCompleteMode.SuggestAppend
                .AutoCompleteSource = AutoCompleteSource.CustomSource
                .AutoCompleteCustomSource = Auto1
            End With

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Binds COMBO to the distinct pairs of FIELD for display and FIELD1 for value, from rows where
    ''' FIELD2 equals FIELD3.
    ''' </summary>
    Public Sub FILLCOMBOBOX6(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELD2 As String, ByVal FIELD3 As String, ByVal Ord As String, ByVal COMBO As Object)
        Try

            Dim DT As DataSet = New DataSet
            Dim SSQL As String

            ' TABLE, the field names and Ord are joined into the statement as text. Ord must
            ' therefore be a full clause, such as "Order By Name", or an empty string. Only FIELD3
            ' is bound as a value.
            SSQL = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELD2 & "=@Value  " & Ord & "  "
            Dim ADP As SqlDataAdapter = New SqlDataAdapter(SSQL, SqlConstring)
            ' A Nothing FIELD3 is bound as "", so it matches rows whose FIELD2 is an empty string.
            ADP.SelectCommand.Parameters.AddWithValue("@Value", If(FIELD3, ""))
            ADP.Fill(DT, "TBL")
            With COMBO
                .DataSource = DT.Tables("TBL")
                .DisplayMember = FIELD
                .ValueMember = FIELD1
            End With
            ADP.Dispose()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Like FILLCOMBOBOX6, but FIELDNOT is a whole WHERE condition put into the statement as it is,
    ''' results are always ordered by FIELD1, and errors are swallowed.
    ''' </summary>
    Public Sub FILLCOMBOBOX66(ByVal TABLE As String, ByVal FIELD As String, ByVal FIELD1 As String, ByVal FIELDNOT As String, ByVal COMBO As Object)
        Try
            Dim DT As DataSet = New DataSet
            Dim SSQL As String

            SSQL = "SELECT DISTINCT " & FIELD & "," & FIELD1 & " FROM " & TABLE & " WHERE  " & FIELDNOT & " Order By " & FIELD1 & "  "

            Dim ADP As SqlDataAdapter = New SqlDataAdapter(SSQL, SqlConstring)
            ADP.Fill(DT, "TBL")
            With COMBO
                .DataSource = DT.Tables("TBL")
                .DisplayMember = FIELD
                .ValueMember = FIELD1
            End With
            ADP.Dispose()
        Catch ex As Exception
        End Try
    End Sub

End Class
