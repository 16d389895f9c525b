' Declares the class clsBQHRLicence, which has no members or behaviour.
Option Strict Off
Option Explicit On


Public Class clsBQHRLicence

End Class
