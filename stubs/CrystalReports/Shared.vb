' Stands in for Crystal Reports (a report renderer these machines lack): the paper settings the
' program sets on a report's PrintOptions.
Namespace [Shared]

    Public Enum PaperSize
        PaperA4 = 9
        PaperLegal = 5
    End Enum

    Public Enum PaperOrientation
        Portrait = 1
        Landscape = 2
    End Enum

End Namespace
