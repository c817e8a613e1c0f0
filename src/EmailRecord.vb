''' <summary>
''' Holds one recipient's address and delivery outcome; the session CSV export writes only records
''' whose Finished flag is True.
''' </summary>
Public Class EmailRecord

  Public EmailAddress As String = ""
  Public Comments As String = ""
  Public MxServer As String = ""
  Public RawAddressRecord As String = ""
  Public SessionLog As String
  Public ValidAddress As Boolean = False
  Public Finished As Boolean = False
  Public TimeFinished As String = ""
  Public ThreadIndex As Integer
End Class
