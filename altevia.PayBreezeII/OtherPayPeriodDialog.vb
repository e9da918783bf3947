Option Compare Text

''' <summary>
''' Asks for a pay period other than the standard ones: a number of days, weeks or months. The
''' caller checks the quantity; an empty box or one of 0 or less is no period.
''' </summary>
Public Class OtherPayPeriodDialog

    ''' <summary>
    ''' The number typed, 0 when the box holds none.
    ''' </summary>
    Public ReadOnly Property Quantity() As Double
        Get
            Return QuantityTextBox.DoubleValue
        End Get
    End Property

    Public ReadOnly Property Units() As Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits
        Get
            If DaysRadioButton.Checked Then Return Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits.Days
            If MonthsRadioButton.Checked Then Return Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits.Months
            Return Altevia.TaxEngine.pbInterfaces.pbOtherPeriodUnits.Weeks
        End Get
    End Property

End Class
