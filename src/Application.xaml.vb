' Declares an empty public Application class and requires every variable to be declared.
Option Explicit On

Public Class Application

End Class
