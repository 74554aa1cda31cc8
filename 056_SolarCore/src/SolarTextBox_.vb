''' <summary>
''' The program's text box. A text box of the screens; the data parts hand it their query's
''' values as its AutoCompleteCustomSource.
''' </summary>
Public Class SolarTextBox_
    Inherits TextBox

End Class
