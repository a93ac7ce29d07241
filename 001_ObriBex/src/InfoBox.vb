''' <summary>
''' The About box. The setup shows the same box as IxdaNo; this class gives it a default
''' instance in ObriBex, for InfoBox.Owner and InfoBox.Show().
''' </summary>
Public Class InfoBox
    Inherits IxdaNo.InfoBox
End Class
