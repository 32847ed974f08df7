' Shows a Double setting as currency in the settings grid, and reads it back from that form.
Public Class CurrencyConverter
    Inherits ComponentModel.DoubleConverter

    Public Overrides Function ConvertTo(ByVal context As ComponentModel.ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
        ' Turns a Double into currency text in the culture's format, for example 1234.5 as
        ' $1,234.50 under en-US. Any other value or target type goes to DoubleConverter.
        If destinationType Is GetType(String) AndAlso TypeOf value Is Double Then Return CDbl(value).ToString("C", culture)
        Return MyBase.ConvertTo(context, culture, value, destinationType)
    End Function

    Public Overrides Function ConvertFrom(ByVal context As ComponentModel.ITypeDescriptorContext, ByVal culture As Globalization.CultureInfo, ByVal value As Object) As Object
        ' NumberStyles.Currency lets the text shown by ConvertTo, with its symbol and group
        ' separators, be parsed back. Text that cannot be parsed throws FormatException.
        If TypeOf value Is String Then Return Double.Parse(CStr(value), Globalization.NumberStyles.Currency, culture)
        Return MyBase.ConvertFrom(context, culture, value)
    End Function
End Class
