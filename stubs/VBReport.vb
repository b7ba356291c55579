' Stand-in for VBReport's XlsReportCtrl, the commercial Excel report renderer (not to be had here).
' It checks that the template exists and records the cells and circles of the page; Out.PDF writes
' them to the stream as plain UTF-8 text lines, Out.PreView shows them in a window and Out.DoPrint
' sends nothing to a device.
Namespace VBReport.XlsReportCtrl
    Public Enum xlCtrlMode
        xlManual
    End Enum

    Public Enum xlShapeType
        Round
    End Enum

    Public Enum xlPageCenter
        CenterHorizontal
    End Enum

    Public Class XlsReportCtrl
        Inherits Control

        Friend ReadOnly Cells As New Dictionary(Of String, String)

        Public Property CtrlMode As xlCtrlMode
        Public Property FileName As String = ""
        Public ReadOnly Property Start As New StartObj(Me)
        Public ReadOnly Property Page As New PageObj(Me)
        Public ReadOnly Property [Option] As New OptionObj
        Public ReadOnly Property Out As New OutObj(Me)

        Public Function Cell(ByVal strAddress As String) As CellObj
            Return New CellObj(Me, strAddress)
        End Function

        ''' <summary>The recorded page, one "address TAB value" line a cell.</summary>
        Friend Function Lines() As String()
            Dim lst As New List(Of String)
            For Each kv In Cells
                lst.Add(kv.Key & vbTab & kv.Value)
            Next
            Return lst.ToArray
        End Function
    End Class

    Public Class StartObj
        Private ReadOnly ctl As XlsReportCtrl

        Friend Sub New(ByVal owner As XlsReportCtrl)
            ctl = owner
        End Sub

        Public Sub File()
            If Not IO.File.Exists(ctl.FileName) Then Throw New IO.FileNotFoundException("テンプレートがありません。", ctl.FileName)
        End Sub
    End Class

    Public Class PageObj
        Private ReadOnly ctl As XlsReportCtrl

        Friend Sub New(ByVal owner As XlsReportCtrl)
            ctl = owner
        End Sub

        Public ReadOnly Property Attr As New PageAttr

        ''' <summary>
        ''' The sheet name and page number are ignored here: Begin only clears what was recorded, so
        ''' Lines, PreView and PDF show just the cells set since the last Begin.
        ''' </summary>
        Public Sub Begin(ByVal strSheetName As String, ByVal strPageNo As String)
            ctl.Cells.Clear()
        End Sub

        Public Sub [End]()
        End Sub
    End Class

    Public Class PageAttr
        Public Property Center As xlPageCenter
    End Class

    Public Class CellObj
        Private ReadOnly ctl As XlsReportCtrl
        Private ReadOnly strAddress As String

        Friend Sub New(ByVal owner As XlsReportCtrl, ByVal address As String)
            ctl = owner
            strAddress = address
        End Sub

        Public WriteOnly Property Str As Object
            Set(ByVal value As Object)
                ctl.Cells(strAddress) = Convert.ToString(value)
            End Set
        End Property

        Public ReadOnly Property Canvas As CanvasObj
            Get
                Return New CanvasObj(ctl, strAddress)
            End Get
        End Property
    End Class

    Public Class CanvasObj
        Private ReadOnly ctl As XlsReportCtrl
        Private ReadOnly strAddress As String

        Friend Sub New(ByVal owner As XlsReportCtrl, ByVal address As String)
            ctl = owner
            strAddress = address
        End Sub

        ''' <summary>
        ''' The position, size and shape type are ignored here: the circle is only recorded as "○"
        ''' in place of the cell's text, so a later Str on the same address overwrites it, unlike
        ''' VBReport, which draws a shape on the sheet.
        ''' </summary>
        Public Sub Shape(ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single, ByVal type As xlShapeType)
            ctl.Cells(strAddress) = "○"
        End Sub
    End Class

    Public Class OptionObj
        Public Property ViewCaption As String = ""
        Public Property ViewWindowState As FormWindowState
        Public Property ViewZoom As Integer

        Public Function SetPrinter(ByVal blnDialog As Boolean, ByVal strPrinterName As String) As Boolean
            Return True
        End Function
    End Class

    Public Class OutObj
        Private ReadOnly ctl As XlsReportCtrl

        Friend Sub New(ByVal owner As XlsReportCtrl)
            ctl = owner
        End Sub

        Public Sub PreView()
            Dim frm As New Form With {.Text = ctl.Option.ViewCaption, .WindowState = ctl.Option.ViewWindowState}
            frm.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
                                               .Dock = DockStyle.Fill, .Lines = ctl.Lines()})
            frm.Show()
        End Sub

        Public Sub DoPrint(ByVal strTitle As String)
        End Sub

        Public Sub PDF(ByVal s As IO.Stream)
            Dim w As New IO.StreamWriter(s, New Text.UTF8Encoding(False))
            For Each strLine In ctl.Lines()
                w.WriteLine(strLine)
            Next
            w.Flush()
        End Sub
    End Class
End Namespace
