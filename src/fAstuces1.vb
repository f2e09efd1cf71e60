' Astuces des fenêtres de capture de région et de zone (fCapturer, fCapturerZone)
Public Class fAstuces1

End Class
