' Stand-in for the maker's updater (HRUpdate.exe): the program downloads it as the update and starts
' it at the next start. It installs nothing; it says what it was asked to install and ends.
Imports System.Windows.Forms

Module HRUpdate
    Sub Main()
        Dim folder As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location)
        Dim msg As String = "The updater stand-in was asked to install the downloaded VelroVio HR update into " & folder & ". Nothing is installed."
        Console.WriteLine(msg)
        MessageBox.Show(msg, "HRUpdate")
    End Sub
End Module
