' rptJanal5 in 3 columns: the same report, laid out by JanalView.rptJanal3.rpx.
Public Class rptJanal3
    Inherits rptJanal5
End Class
