''' <summary>
''' Least-squares polynomial fit of y against x, as the power test uses it to fit laser power
''' against diode current. Set Degree, add the readings with XYAdd, then RegVal gives the fitted y
''' at any x. The fit is worked out again on the first RegVal after a point is added or Degree
''' changes.
''' </summary>
Public Class clsRegressionObject

    Private m_intDegree As Integer = 1
    Private colX As New List(Of Double)
    Private colY As New List(Of Double)
    Private m_douCoefficients() As Double
    Private booFitValid As Boolean = False

    ''' <summary>
    ''' Order of the polynomial: 1 fits a straight line, 2 a parabola.
    ''' </summary>
    Public Property Degree() As Integer
        Get
            Return m_intDegree
        End Get
        Set(ByVal value As Integer)
            m_intDegree = value
            booFitValid = False
        End Set
    End Property

    Public Sub XYAdd(ByVal douX As Double, ByVal douY As Double)
        colX.Add(douX)
        colY.Add(douY)
        booFitValid = False
    End Sub

    ''' <summary>
    ''' Fitted y at douX. With fewer points than Degree + 1 the fit is of the highest degree the
    ''' points allow; with no point at all it is 0.
    ''' </summary>
    Public Function RegVal(ByVal douX As Double) As Double
        If Not booFitValid Then CalculateFit()
        Dim douResult As Double = 0
        For intPower As Integer = m_douCoefficients.Length - 1 To 0 Step -1
            douResult = douResult * douX + m_douCoefficients(intPower)
        Next
        Return douResult
    End Function

    ''' <summary>
    ''' Solves the normal equations sum(x^(i+j)) * c(j) = sum(x^i * y) by Gaussian elimination with
    ''' partial pivoting.
    ''' </summary>
    Private Sub CalculateFit()
        Dim intTerms As Integer = Math.Min(m_intDegree, colX.Count - 1) + 1
        If intTerms < 1 Then intTerms = 1
        Dim douMatrix(intTerms - 1, intTerms) As Double
        ReDim m_douCoefficients(intTerms - 1)

        For intPoint As Integer = 0 To colX.Count - 1
            For intRow As Integer = 0 To intTerms - 1
                For intCol As Integer = 0 To intTerms - 1
                    douMatrix(intRow, intCol) += colX(intPoint) ^ (intRow + intCol)
                Next
                douMatrix(intRow, intTerms) += colX(intPoint) ^ intRow * colY(intPoint)
            Next
        Next

        For intPivot As Integer = 0 To intTerms - 1
            Dim intBest As Integer = intPivot
            For intRow As Integer = intPivot + 1 To intTerms - 1
                If Math.Abs(douMatrix(intRow, intPivot)) > Math.Abs(douMatrix(intBest, intPivot)) Then intBest = intRow
            Next
            For intCol As Integer = 0 To intTerms
                Dim douSwap As Double = douMatrix(intPivot, intCol)
                douMatrix(intPivot, intCol) = douMatrix(intBest, intCol)
                douMatrix(intBest, intCol) = douSwap
            Next
            ' All points at one x leave the matrix singular: that term stays 0.
            If douMatrix(intPivot, intPivot) = 0 Then Continue For
            For intRow As Integer = 0 To intTerms - 1
                If intRow <> intPivot Then
                    Dim douFactor As Double = douMatrix(intRow, intPivot) / douMatrix(intPivot, intPivot)
                    For intCol As Integer = intPivot To intTerms
                        douMatrix(intRow, intCol) -= douFactor * douMatrix(intPivot, intCol)
                    Next
                End If
            Next
        Next

        For intRow As Integer = 0 To intTerms - 1
            If douMatrix(intRow, intRow) <> 0 Then m_douCoefficients(intRow) = douMatrix(intRow, intTerms) / douMatrix(intRow, intRow)
        Next
        booFitValid = True
    End Sub

End Class
