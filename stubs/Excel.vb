' Stand-in for Microsoft Excel's interop library (Microsoft.Office.Interop.Excel), a host program that can't run here:
' only the members the export calls. A worksheet keeps the cells set on it; closing the workbook saves them as CSV in the
' current folder (Book1.csv), standing in for the user saving the workbook that Excel shows.
Namespace Global.Microsoft.Office.Interop.Excel

    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Private Count As Integer

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Count += 1
            Return New Workbook("Book" & Count)
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly Name As String
        Private ReadOnly Sheet1 As New Worksheet

        Friend Sub New(Name As String)
            Me.Name = Name
        End Sub

        'A new workbook holds one sheet, Sheet1.
        Public ReadOnly Property Sheets(Index As Object) As Worksheet
            Get
                Return Sheet1
            End Get
        End Property

        Public Sub Close()
            IO.File.WriteAllLines(Name & ".csv", Sheet1.ToCsv())
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly Values As New Dictionary(Of Integer, Dictionary(Of Integer, Object))

        Public Property Cells(Row As Integer, Column As Integer) As Object
            Get
                Return If(Values.ContainsKey(Row) AndAlso Values(Row).ContainsKey(Column), Values(Row)(Column), Nothing)
            End Get
            Set(Value As Object)
                If Not Values.ContainsKey(Row) Then Values(Row) = New Dictionary(Of Integer, Object)
                Values(Row)(Column) = Value
            End Set
        End Property

        Friend Function ToCsv() As IEnumerable(Of String)
            Dim LastColumn As Integer = Values.Values.SelectMany(Function(r) r.Keys).DefaultIfEmpty().Max()
            Return Enumerable.Range(1, Values.Keys.DefaultIfEmpty().Max()).Select(
                Function(Row) String.Join(",", Enumerable.Range(1, LastColumn).Select(
                    Function(Column) """" & Convert.ToString(Cells(Row, Column)).Replace("""", """""") & """")))
        End Function
    End Class
End Namespace
