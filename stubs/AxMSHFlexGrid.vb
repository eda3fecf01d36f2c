' Stand-in for the MSHFlexGrid ActiveX control (AxMSHierarchicalFlexGridLib.AxMSHFlexGrid and
' MSHierarchicalFlexGridLib.AlignmentSettings), which needs COM and can't be had here. It is a
' plain Windows Forms control that keeps the cells and draws them itself, with only the members
' the program calls. Widths are in twips, as in the original; one band only.
Option Strict Off
Option Explicit On

Namespace Global.MSHierarchicalFlexGridLib
    ''' <summary>
    ''' Only flexAlignCenterCenter is defined in this stub; the library's enum also has the other
    ''' left, centre, right, top and bottom combinations and flexAlignGeneral.
    ''' </summary>
    Public Enum AlignmentSettings
        flexAlignCenterCenter = 4
    End Enum
End Namespace

Namespace Global.AxMSHierarchicalFlexGridLib
    Public Class AxMSHFlexGrid
        Inherits ScrollableControl
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' Twips become pixels at a fixed 15 per pixel, the rate at 96 DPI, whatever the screen's
        ''' actual resolution.
        ''' </summary>
        Private Const TWIPS_PER_PIXEL As Integer = 15
        Private Const DEFAULT_COL_WIDTH As Integer = 960
        ''' <summary>
        ''' There is always one fixed column here, since the stub has no FixedCols property to
        ''' change it.
        ''' </summary>
        Private Const FIXED_COLS As Integer = 1
        Private sCells(,) As String
        ' -1 leaves the column's alignment from FormatString; otherwise an AlignmentSettings value.
        Private iCellAlign(,) As Integer
        Private iColWidth() As Integer
        Private aColAlign() As StringAlignment
        Private iRow As Integer = 1
        Private iCol As Integer = 1
        Private iRowSel As Integer = 1
        Private iColSel As Integer = 1
        Private iFixedRows As Integer = 1
        Private bRedraw As Boolean = True

        Public Event ClickEvent As EventHandler

        Public Sub New()
            DoubleBuffered = True
            AutoScroll = True
            BackColor = SystemColors.Window
            ResizeCells(2, 2)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property Rows(Optional ByVal BandNumber As Integer = 0) As Integer
            Get
                Return sCells.GetLength(0)
            End Get
            Set(ByVal Value As Integer)
                ResizeCells(Value, sCells.GetLength(1))
                UpdateView()
            End Set
        End Property
        Public Property Cols(Optional ByVal BandNumber As Integer = 0) As Integer
            Get
                Return sCells.GetLength(1)
            End Get
            Set(ByVal Value As Integer)
                ResizeCells(sCells.GetLength(0), Value)
                UpdateView()
            End Set
        End Property
        ' Setting Row or Col makes the current cell the whole selection, as the original does.
        Public Property Row() As Integer
            Get
                Return iRow
            End Get
            Set(ByVal Value As Integer)
                iRow = Value
                iRowSel = Value
                UpdateView()
            End Set
        End Property
        Public Property Col() As Integer
            Get
                Return iCol
            End Get
            Set(ByVal Value As Integer)
                iCol = Value
                iColSel = Value
                UpdateView()
            End Set
        End Property
        Public Property RowSel() As Integer
            Get
                Return iRowSel
            End Get
            Set(ByVal Value As Integer)
                iRowSel = Value
                UpdateView()
            End Set
        End Property
        Public Property ColSel() As Integer
            Get
                Return iColSel
            End Get
            Set(ByVal Value As Integer)
                iColSel = Value
                UpdateView()
            End Set
        End Property
        Public Property FixedRows() As Integer
            Get
                Return iFixedRows
            End Get
            Set(ByVal Value As Integer)
                iFixedRows = Value
                UpdateView()
            End Set
        End Property
        Public Property ColWidth(ByVal Index As Integer, Optional ByVal BandNumber As Integer = 0) As Integer
            Get
                Return iColWidth(Index)
            End Get
            Set(ByVal Value As Integer)
                iColWidth(Index) = Value
                UpdateView()
            End Set
        End Property
        Public Property CellAlignment() As MSHierarchicalFlexGridLib.AlignmentSettings
            Get
                Return iCellAlign(iRow, iCol)
            End Get
            Set(ByVal Value As MSHierarchicalFlexGridLib.AlignmentSettings)
                iCellAlign(iRow, iCol) = Value
                UpdateView()
            End Set
        End Property
        ''' <summary>The text of the current cell.</summary>
        Public Overrides Property Text() As String
            Get
                Return sCells(iRow, iCol)
            End Get
            Set(ByVal Value As String)
                sCells(iRow, iCol) = Value
                UpdateView()
            End Set
        End Property
        Public Property Redraw() As Boolean
            Get
                Return bRedraw
            End Get
            Set(ByVal Value As Boolean)
                bRedraw = Value
                UpdateView()
            End Set
        End Property
        ''' <summary>
        ''' "&lt;a|^b|&gt;c;r0|r1": the part before ";" gives the headers of row 0, one column each,
        ''' sized to their text and aligned left, centre or right by the first character (columns past
        ''' the last entry stay); the part after it gives the headers of column 0, one row each.
        ''' </summary>
        Public WriteOnly Property FormatString() As String
            Set(ByVal Value As String)
                Dim iSemi As Integer = Value.IndexOf(";"c)
                Dim sColPart As String = If(iSemi < 0, Value, Value.Substring(0, iSemi))
                Dim i As Integer
                If sColPart <> "" Then
                    Dim sEntries() As String = sColPart.Split("|"c)
                    ResizeCells(sCells.GetLength(0), Math.Max(sEntries.Length, sCells.GetLength(1)))
                    For i = 0 To sEntries.Length - 1
                        Dim sText As String = sEntries(i)
                        aColAlign(i) = StringAlignment.Near
                        If sText.StartsWith("^") Then aColAlign(i) = StringAlignment.Center
                        If sText.StartsWith(">") Then aColAlign(i) = StringAlignment.Far
                        If sText.StartsWith("<") Or sText.StartsWith("^") Or sText.StartsWith(">") Then sText = sText.Substring(1)
                        sCells(0, i) = sText
                        iColWidth(i) = TextWidth(sText)
                    Next
                End If
                If iSemi >= 0 Then
                    Dim sEntries() As String = Value.Substring(iSemi + 1).Split("|"c)
                    ResizeCells(sEntries.Length, sCells.GetLength(1))
                    iColWidth(0) = 0
                    For i = 0 To sEntries.Length - 1
                        sCells(i, 0) = sEntries(i)
                        iColWidth(0) = Math.Max(iColWidth(0), TextWidth(sEntries(i)))
                    Next
                End If
                UpdateView()
            End Set
        End Property

        ''' <summary>Empties every cell; the grid keeps its size.</summary>
        Public Sub Clear()
            For r As Integer = 0 To Rows - 1
                For c As Integer = 0 To Cols - 1
                    sCells(r, c) = ""
                    iCellAlign(r, c) = -1
                Next
            Next
            UpdateView()
        End Sub

        Private Function TextWidth(ByVal sText As String) As Integer
            Return (TextRenderer.MeasureText(sText, Font).Width + 6) * TWIPS_PER_PIXEL
        End Function

        Private Sub ResizeCells(ByVal iRows As Integer, ByVal iCols As Integer)
            Dim sNew(iRows - 1, iCols - 1) As String
            Dim iNewAlign(iRows - 1, iCols - 1) As Integer
            Dim iOldRows As Integer = 0
            Dim iOldCols As Integer = 0
            If sCells IsNot Nothing Then
                iOldRows = sCells.GetLength(0)
                iOldCols = sCells.GetLength(1)
            End If
            For r As Integer = 0 To iRows - 1
                For c As Integer = 0 To iCols - 1
                    sNew(r, c) = ""
                    iNewAlign(r, c) = -1
                    If r < iOldRows And c < iOldCols Then
                        sNew(r, c) = sCells(r, c)
                        iNewAlign(r, c) = iCellAlign(r, c)
                    End If
                Next
            Next
            sCells = sNew
            iCellAlign = iNewAlign
            ReDim Preserve iColWidth(iCols - 1)
            ReDim Preserve aColAlign(iCols - 1)
            For c As Integer = iOldCols To iCols - 1
                iColWidth(c) = DEFAULT_COL_WIDTH
                aColAlign(c) = StringAlignment.Near
            Next
        End Sub

        Private Function RowHeight() As Integer
            Return Font.Height + 4
        End Function

        Private Function ColLeft(ByVal iIndex As Integer) As Integer
            Dim x As Integer = 0
            For c As Integer = 0 To iIndex - 1
                x += iColWidth(c) \ TWIPS_PER_PIXEL
            Next
            Return x
        End Function

        Private Sub UpdateView()
            If bRedraw Then
                AutoScrollMinSize = New Size(ColLeft(Cols), Rows * RowHeight())
                Invalidate()
            End If
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Not bRedraw Then Return
            Dim g As Graphics = e.Graphics
            Dim iRowHeight As Integer = RowHeight()
            Dim iRowLow As Integer = Math.Min(iRow, iRowSel)
            Dim iRowHigh As Integer = Math.Max(iRow, iRowSel)
            Dim iColLow As Integer = Math.Min(iCol, iColSel)
            Dim iColHigh As Integer = Math.Max(iCol, iColSel)
            Using fmt As New StringFormat(StringFormatFlags.NoWrap)
                fmt.LineAlignment = StringAlignment.Center
                fmt.Trimming = StringTrimming.EllipsisCharacter
                For r As Integer = 0 To Rows - 1
                    For c As Integer = 0 To Cols - 1
                        Dim rect As New Rectangle(ColLeft(c) + AutoScrollPosition.X, r * iRowHeight + AutoScrollPosition.Y, iColWidth(c) \ TWIPS_PER_PIXEL, iRowHeight)
                        Dim bFixed As Boolean = r < iFixedRows Or c < FIXED_COLS
                        Dim bSelected As Boolean = Not bFixed And r >= iRowLow And r <= iRowHigh And c >= iColLow And c <= iColHigh
                        Dim back As Color = If(bFixed, SystemColors.Control, If(bSelected, SystemColors.Highlight, BackColor))
                        Dim fore As Color = If(bSelected, SystemColors.HighlightText, ForeColor)
                        Using b As New SolidBrush(back)
                            g.FillRectangle(b, rect)
                        End Using
                        g.DrawRectangle(SystemPens.ControlDark, rect)
                        fmt.Alignment = aColAlign(c)
                        ' Only the horizontal part of a setting is used: value \ 3 gives 0 near, 1
                        ' centre, 2 far, so flexAlignCenterCenter (4) gives Center; every cell is
                        ' centred vertically, whereas the library honours the vertical part too.
                        If iCellAlign(r, c) >= 0 Then fmt.Alignment = CType(iCellAlign(r, c) \ 3, StringAlignment)
                        Using b As New SolidBrush(fore)
                            g.DrawString(sCells(r, c), Font, b, New RectangleF(rect.X + 2, rect.Y, rect.Width - 4, rect.Height), fmt)
                        End Using
                    Next
                Next
            End Using
        End Sub

        ' A click on a cell outside the fixed rows and columns makes it the current cell.
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim x As Integer = e.X - AutoScrollPosition.X
            Dim r As Integer = (e.Y - AutoScrollPosition.Y) \ RowHeight()
            For c As Integer = FIXED_COLS To Cols - 1
                If x >= ColLeft(c) And x < ColLeft(c + 1) And r >= iFixedRows And r < Rows Then
                    iRow = r
                    iCol = c
                    iRowSel = r
                    iColSel = c
                    UpdateView()
                End If
            Next
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
