''' <summary>
''' One set of the audio processor's settings, in the integer form the device commands use.
''' </summary>
Public Class AudioDetails
    Public Mix As Integer
    Public LoudNess As Integer
    Public AudioLvl As Integer
    Public Balance As Integer
    Public Bass As Integer
    Public Mid As Integer
    Public Treble As Integer
    Public Mute As Integer
End Class
