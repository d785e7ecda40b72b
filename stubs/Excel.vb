'
'Stand-in for Microsoft Excel and its interop assembly, which this machine does not have.
'It keeps the values written into the cells, takes formatting and page setup without effect,
'and shows the sheets on standard output (one line a row, cells separated by tabs) when the
'application is made visible.
'
Namespace Microsoft.Office.Interop.Excel

    Public Enum XlBordersIndex
        xlEdgeBottom
    End Enum

    Public Enum XlLineStyle
        xlDot
    End Enum

    Public Enum XlHAlign
        xlHAlignLeft
    End Enum

    Public Enum Constants
        xlCenter
    End Enum

    Public Enum XlPageOrientation
        xlLandscape
    End Enum

    Public Class Application
        Private bVisible As Boolean

        Public ReadOnly Property Workbooks As New Workbooks
        Public Property UserControl As Boolean

        Public Property Visible As Boolean
            Get
                Return bVisible
            End Get
            Set(ByVal bWert As Boolean)
                bVisible = bWert
                If bWert Then
                    For Each xlWB As Workbook In Workbooks.lstMappen
                        For Each xlBlatt As Worksheet In xlWB.Worksheets.lstBlaetter
                            xlBlatt.Anzeigen()
                        Next
                    Next
                End If
            End Set
        End Property

        Public Function InchesToPoints(ByVal nZoll As Double) As Double
            Return nZoll * 72
        End Function
    End Class

    Public Class Workbooks
        Friend ReadOnly lstMappen As New List(Of Workbook)

        Public Function Add() As Workbook
            Dim xlWB As New Workbook
            lstMappen.Add(xlWB)
            Return xlWB
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Worksheets As New Sheets
    End Class

    Public Class Sheets
        Friend ReadOnly lstBlaetter As New List(Of Worksheet) From {New Worksheet}

        Public Function Item(ByVal nIndex As Integer) As Worksheet
            Return lstBlaetter(nIndex - 1)
        End Function
    End Class

    Public Class Worksheet
        Friend ReadOnly dicZellen As New Dictionary(Of Point, Object)

        Public ReadOnly Property PageSetup As New PageSetup

        Public Function Cells(ByVal nZeile As Integer, ByVal nSpalte As Integer) As Range
            Return New Range(Me, nZeile, nSpalte)
        End Function

        'Adresse wie "A1", "A1:F1" oder "A:F": die Zelle links oben zählt
        Public Function Range(ByVal sAdresse As String) As Range
            Dim sZelle As String = sAdresse.Split(":"c)(0)
            Dim sSpalte As String = sZelle.TrimEnd("0123456789".ToCharArray)
            Dim nSpalte As Integer = 0
            For Each cBuchstabe As Char In sSpalte
                nSpalte = nSpalte * 26 + AscW(cBuchstabe) - AscW("A"c) + 1
            Next
            Return New Range(Me, CInt(Val(sZelle.Substring(sSpalte.Length))), nSpalte)
        End Function

        Public Function Columns(ByVal sAdresse As String) As Range
            Return Range(sAdresse)
        End Function

        Friend Sub Anzeigen()
            If dicZellen.Count = 0 Then Exit Sub
            Dim nSpalten As Integer = dicZellen.Keys.Max(Function(p) p.X)
            For nZeile = 1 To dicZellen.Keys.Max(Function(p) p.Y)
                Dim sZeile As New List(Of String)
                For nSpalte = 1 To nSpalten
                    sZeile.Add(CStr(Cells(nZeile, nSpalte).Value).Replace(vbLf, " "))
                Next
                Console.WriteLine(String.Join(vbTab, sZeile))
            Next
        End Sub
    End Class

    Public Class Range
        Private ReadOnly xlBlatt As Worksheet
        Private ReadOnly pZelle As Point

        Friend Sub New(ByVal xlBlatt As Worksheet, ByVal nZeile As Integer, ByVal nSpalte As Integer)
            Me.xlBlatt = xlBlatt
            pZelle = New Point(nSpalte, nZeile)
        End Sub

        Public Property Value As Object
            Get
                Dim oWert As Object = Nothing
                xlBlatt.dicZellen.TryGetValue(pZelle, oWert)
                Return oWert
            End Get
            Set(ByVal oWert As Object)
                xlBlatt.dicZellen(pZelle) = oWert
            End Set
        End Property

        Public ReadOnly Property Font As New Font
        Public Property ColumnWidth As Double
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object

        Public ReadOnly Property EntireColumn As Range
            Get
                Return Me
            End Get
        End Property

        Public Function Borders(ByVal nIndex As XlBordersIndex) As Border
            Return New Border
        End Function

        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Border
        Public Property LineStyle As Object
    End Class

    Public Class Font
        Public Property Bold As Boolean
        Public Property Name As String
        Public Property Size As Double
    End Class

    Public Class PageSetup
        Public Property PrintTitleRows As String
        Public Property CenterHeader As String
        Public Property CenterFooter As String
        Public Property Orientation As XlPageOrientation
        Public Property LeftMargin As Double
        Public Property RightMargin As Double
        Public Property TopMargin As Double
        Public Property BottomMargin As Double
        Public Property HeaderMargin As Double
        Public Property FooterMargin As Double
        Public Property FitToPagesWide As Object
    End Class

End Namespace
