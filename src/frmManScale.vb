' Declares an empty class, with the C1Chart charting namespace imported.
Imports C1.Win.C1Chart
Public Class frmManScale

End Class
