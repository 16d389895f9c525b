' Upgrades an earlier version's Jet data file to the current version. It moves the old file aside
' as a backup, builds a new database at the original path, and copies each table's rows from the
' backup into it. The old file's path and provider come either from a registry search over earlier
' years, confirmed by the user, or straight from the caller. StartImportProcess runs the steps in
' a fixed order (backup, create, open old, open new, copy), each only after the previous one
' succeeds, and all of them share the path, provider, backup-path and connection fields. When the
' import fails, the public methods move the backup back over the original path.
Imports ADOX
Imports System.IO
Imports System.Data.OleDb
Imports Microsoft.Win32

''' <summary>
''' One instance handles one upgrade, because every step reads the fields the step before it set.
''' The path and provider come from the lookup, the backup path from the rename, and the connections
''' from the open steps. Calling the private steps out of order leaves them working on stale or
''' unset values.
''' </summary>
Public Class clsUpgradeDataFile
    'Create instance of registry file...
    Private RegistrySettings As New clsBQHRRegistry

    ''' <summary>
    ''' These are the return codes for every step. Sucess is 0 and the rest count up from 1 in
    ''' declaration order, so PreviousVersionNotFound is 1 and FILEINUSE is 13; only RegistryError
    ''' is negative. Several private steps return these as Integer and the public methods hand them
    ''' back as this type, so reordering the members changes the numbers callers see.
    ''' </summary>
    Enum ImportErrors
        RegistryError = -1
        Sucess = 0
        PreviousVersionNotFound
        BackUpError
        FileDoesNotExist
        NewDataFileError
        InvalidDataFilePassword
        OpenExistingDataFileError
        OpenNewDataFileError
        ImportTableError
        ImportProcessError
        ''' <summary>
        ''' Returned only by ReverseBackupOfExistingDataFile, when deleting the new file or moving
        ''' the backup back throws.
        ''' </summary>
        ReverseProcessFailed
        BackUpFileDoesNotExist
        ExecuteQueryError
        ''' <summary>
        ''' Returned when renaming the existing file to its backup name throws for any reason, not
        ''' only when another program has the file open.
        ''' </summary>
        FILEINUSE
    End Enum


    ''' <summary>
    ''' Holds the first error met during the table copy. NoteImportError sets it only while it still
    ''' reads Sucess, and ImportRecordsFromExistingDBToNewDB resets it at the start and returns it
    ''' at the end. Later failures therefore never replace the first one.
    ''' </summary>
    Private ieReturnErrorCode As clsUpgradeDataFile.ImportErrors

    ''' <summary>
    ''' The year sets the upper bound of the registry search and is written into the backup file
    ''' name. The version text is stamped into the new file's Miscellaneous table after all tables
    ''' are copied.
    ''' </summary>
    Public Sub New(ByVal intCurrenYear As Integer, ByVal strVersionsNumber As String)
        intVelroVioHRCurrenYear = intCurrenYear
        strVelroVioHRCurrentVersions = strVersionsNumber
    End Sub

    ''' <summary>
    ''' This is the registry-driven upgrade: it searches earlier versions, asks the user to confirm,
    ''' and runs the import for a Jet provider. It returns Sucess only when an offered version was
    ''' accepted and imported. It returns PreviousVersionNotFound when nothing was found or every
    ''' prompt was declined, and otherwise the failing step's code after the backup has been moved
    ''' back.
    ''' </summary>
    Public Function UpgradeToNewDataFile() As ImportErrors
        'the UpgradeToNewDataFile unlike the ImportFromExistingDataFile function
        'is meant for versions 2007 and later. Since it looks for the existing 
        'data file through the Registry based on the current versions number
        'backs it up creates a new file of the new version and imports data from 
        'the existing database...

        'Get the revious version number. Notice, the follow loop descends
        Dim i As Integer, result As ImportErrors

        ' The loop runs from the year before the current one down to 2007, so the newest earlier
        ' version in the registry is offered first. If the user answers No, the search goes on to
        ' older years. When no prompt is accepted, the loop ends with i one step past its end
        ' value, and the check below treats that as "not found". Example: with a current year of
        ' 2009 the loop tries GARLENIX, then BQHR2007, and leaves i at 2006.
        For i = (intVelroVioHRCurrenYear - 1) To 2007 Step -1
            ' The lookup key is "BQHR" followed by the year. On success CheckDataFileVersion has
            ' already written the registry path and provider into the shared fields, so
            ' StartImportProcess works on the file offered in the prompt. A failed lookup also
            ' overwrites the path field.
            If CheckDataFileVersion("BQHR" & i.ToString) = ImportErrors.Sucess Then
                'Found the previous data file version.
                If MessageBox.Show("A prevoius version of application was found. " & vbCrLf & _
                      "Do you want to upgrade it to new version?" & vbCrLf & vbCrLf & _
                      "A backup copy will be created at the same location, which can" & vbCrLf & _
                      "be reused by the prevoius version of VelroVio HR", _
                       "VelroVio HR", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                    ' The provider test ignores case and surrounding spaces, so a stored value of
                    ' " jet " still matches. Only the JET branch runs the import.
                    If strExistingDataProvider.Trim.ToUpper() = "JET" Then
                        result = StartImportProcess()
                        ' Leaving the loop here keeps i at the accepted year, which is 2007 or
                        ' above, and the checks after the loop rely on that.
                        Exit For
                    ElseIf strExistingDataProvider.Trim.ToUpper = "SQL" Then
                    End If
                    ' Any accepted prompt ends the search here, whatever the provider, so older
                    ' versions are never offered once the user answers Yes.
                    Exit For
                End If
            End If
        Next i
        ' An i of 2007 or more means a prompt was accepted. Example: with a current year of 2010,
        ' accepting the 2008 entry leaves i at 2008, so a Sucess result from the import returns
        ' Sucess.
        If result = ImportErrors.Sucess And i >= 2007 Then
            Return ImportErrors.Sucess
        ElseIf i < 2007 Then
            Return ImportErrors.PreviousVersionNotFound
        Else
            ' The import failed after the user agreed, so the backup is renamed back to the
            ' original path. The restore's own code is discarded, and the import's failure code is
            ' what the method returns below.
            Call ReverseBackupOfExistingDataFile(strExistingDataFilePath)
        End If
        Return result

    End Function

    ''' <summary>
    ''' This overload is for a caller that already knows the file. It skips the registry search and
    ''' the prompt, sets the path and provider fields itself, then runs the same import and the same
    ''' restore on failure as the registry overload.
    ''' </summary>
    Public Function UpgradeToNewDataFile(ByVal strDatabasePath As String, _
                    ByVal strProvider As String) As ImportErrors
        ' Both fields must be set before StartImportProcess runs, since it and every step it calls
        ' read them rather than taking parameters.
        strExistingDataProvider = strProvider
        strExistingDataFilePath = strDatabasePath
        Dim result As ImportErrors
        If strExistingDataProvider.Trim.ToUpper() = "JET" Then
            result = StartImportProcess()
        ElseIf strExistingDataProvider.Trim.ToUpper = "SQL" Then
        End If
        If result = ImportErrors.Sucess Then
            Return ImportErrors.Sucess
        Else
            ' Any non-Sucess result triggers the restore. If the backup rename itself failed, the
            ' restore finds no file at the recorded backup path and leaves the original file where
            ' it is.
            Call ReverseBackupOfExistingDataFile(strExistingDataFilePath)
        End If
        Return result

    End Function

    ''' <summary>
    ''' Each step runs only when the previous one returned Sucess, so the first failing step's code
    ''' is the one returned. The order matters: the original is renamed before the new file is
    ''' created at the same path, and the old data is then read from the renamed backup.
    ''' </summary>
    Private Function StartImportProcess() As ImportErrors
        Dim result As Integer

        'Step 1. Create a BackUp of Existing DataFile
        result = CreateBackupOfExistingDataFile(strExistingDataFilePath)

        'Step 2. Create a New Data File
        If result = ImportErrors.Sucess Then
            ' The new file is built at the original path, which the rename has just freed, so the
            ' registry entry or the caller's path still points at the data after the upgrade.
            result = CreateNewDataFile(strExistingDataFilePath, _
                                       strExistingDataProvider)

            'Step 3. Open a connection to the Existing data file
            If result = ImportErrors.Sucess Then
                ' The old data is opened from the backup path, not the original, because the
                ' original path now holds the newly created file.
                result = OpenExistingDataFile(strBackUpDataFilePath, strExistingDataProvider)

                'Step 4. Open a connection to the new data file
                If result = ImportErrors.Sucess Then
                    result = OpenNewDataFile(strExistingDataFilePath, strExistingDataProvider)

                    'Step 5. Import records
                    If result = ImportErrors.Sucess Then
                        result = ImportRecordsFromExistingDBToNewDB(strExistingDataProvider)
                    End If
                End If
            End If
        End If

        ' Both connections are closed whether or not the steps got that far. The fields start as
        ' unopened connection objects, so Close has an object to act on even when an open step
        ' never ran. Releasing the OLE DB object pool after closing frees the two files, so a
        ' later restore can delete and move them.
        oleExistingDBConnection.Close()
        oleNewDBConnection.Close()
        OleDbConnection.ReleaseObjectPool()

        Return result

    End Function

    ''' <summary>
    ''' Reads the "Database" value stored under the vendor's Software key for one version name,
    ''' which is trimmed and upper-cased first. It returns RegistryError when no path is stored. The
    ''' "DataProvider" value is read into the provider field without any check.
    ''' </summary>
    Private Function CheckDataFileVersion(ByVal strDataFileVersion As String) As clsUpgradeDataFile.ImportErrors

        'Open access to the DataBasePath from Registry.
        strExistingDataFilePath = RegistrySettings.gf_GetfromReg("Software\BRINOMEX\" & strDataFileVersion.Trim.ToUpper, "Database")


        If (strExistingDataFilePath Is Nothing) Or (strExistingDataFilePath = "") Then
            Return ImportErrors.RegistryError
        End If

        'Open access to the Data Provider from Registry.
        strExistingDataProvider = RegistrySettings.gf_GetfromReg("Software\BRINOMEX\" & strDataFileVersion.Trim.ToUpper, "DataProvider")

        Return ImportErrors.Sucess

    End Function

    ''' <summary>
    ''' Moves the existing file aside rather than copying it, so the original path is empty for the
    ''' new database. The backup name is the full original path, "_", a month-day-year stamp, "_",
    ''' then hour, minute and second run together without padding, "_BackUp_By_BQHR", the current
    ''' year and the original extension. Example: at 9:05:07, hr.mdb becomes
    ''' hr.mdb_&lt;stamp&gt;_957_BackUp_By_BQHR&lt;year&gt;.mdb.
    ''' </summary>
    Private Function CreateBackupOfExistingDataFile(ByVal strDataBase As String) As Integer
        If File.Exists(strDataBase) = True Then
            ' The backup name is stored in the shared field before the move, because
            ' OpenExistingDataFile and ReverseBackupOfExistingDataFile both find the backup
            ' through this field.
            strBackUpDataFilePath = _
                 strDataBase & "_" & DateTime.Now.ToString("MMddyyyy") & "_" & _
                                          DateTime.Now.Hour & DateTime.Now.Minute & _
                                           DateTime.Now.Second & "_BackUp_By_BQHR" & _
                                           intVelroVioHRCurrenYear.ToString & Path.GetExtension(strDataBase)
            Try
                ' File.Move renames within the same volume, so the data is not duplicated. Any
                ' exception from it is reported as FILEINUSE.
                File.Move(strDataBase, strBackUpDataFilePath)
                Return ImportErrors.Sucess
            Catch ex As Exception
                Return ImportErrors.FILEINUSE
            End Try
        Else
            ' Nothing exists at the given path, so no rename is attempted and the backup field
            ' keeps its value from construction or an earlier call.
            Return ImportErrors.FileDoesNotExist
        End If

    End Function
    ''' <summary>
    ''' Undoes CreateBackupOfExistingDataFile: it deletes whatever now sits at the original path,
    ''' usually the part-built new file, and renames the backup back into place. When no file exists
    ''' at the recorded backup path it returns BackUpFileDoesNotExist and touches nothing.
    ''' </summary>
    Private Function ReverseBackupOfExistingDataFile(ByVal strDataBase As String) As Integer
        If File.Exists(strBackUpDataFilePath) = True Then
            Try
                ' The delete must come first because File.Move throws when the destination file
                ' already exists.
                If File.Exists(strDataBase) = True Then File.Delete(strDataBase)
                File.Move(strBackUpDataFilePath, strDataBase)
                Return ImportErrors.Sucess
            Catch ex As Exception
                Return ImportErrors.ReverseProcessFailed
            End Try
        Else
            Return ImportErrors.BackUpFileDoesNotExist
        End If

    End Function

    ''' <summary>
    ''' For a Jet provider, builds the new database file at the given path through
    ''' clsBQHRCreateNewDB. Any exception while creating it is reported as NewDataFileError.
    ''' </summary>
    Private Function CreateNewDataFile(ByVal strDataBase As String, _
              ByVal strProvider As String) As Integer

        If strProvider.Trim.ToUpper() = "JET" Then
            Try
                Dim objNewDb As New clsBQHRCreateNewDB(strProvider)
                objNewDb.CreateBQHRDB(strDataBase)
                Return ImportErrors.Sucess
            Catch ex As Exception
                Return ImportErrors.NewDataFileError
            End Try


        ElseIf strProvider.Trim.ToUpper = "SQL" Then

        End If

    End Function


    ''' <summary>
    ''' These are shared by the open steps, both copy routines, DeleteRecords and
    ''' StartImportProcess. The open steps replace the connection objects, and
    ''' DisImportRecordsIntoGivenTable replaces both adapters for every table.
    ''' </summary>
    Private oleExistingDBConnection As New OleDbConnection
    Private oleExistingDBAdapter As New OleDbDataAdapter
    Private oleNewDBConnection As New OleDbConnection
    Private oleNewDBAdapter As New OleDbDataAdapter

    ''' <summary>
    ''' Opens the data to copy through the Jet OLE DB provider, with a database password written
    ''' into the connection string. An OleDbException carrying the provider's invalid-password
    ''' message becomes InvalidDataFilePassword. Every other failure becomes
    ''' OpenExistingDataFileError.
    ''' </summary>
    Private Function OpenExistingDataFile(ByVal strDataBase As String, _
    ByVal strProvider As String) As Integer

        If strProvider.Trim.ToUpper() = "JET" Then
            Try
                oleExistingDBConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDataBase & ";" & "Jet OLEDB:Database Password=admin")
                oleExistingDBConnection.Open()
                Return ImportErrors.Sucess

            Catch ex As OleDbException
                ' The match is on the whole message text, ignoring case, so a message with any
                ' other wording falls through to the general open error.
                If ex.Message.ToUpper = "NOT A VALID PASSWORD." Then
                    Return ImportErrors.InvalidDataFilePassword
                Else
                    Return ImportErrors.OpenExistingDataFileError
                End If

            Catch ex As Exception
                Return ImportErrors.OpenExistingDataFileError
            End Try

        End If
    End Function

    ''' <summary>
    ''' Opens the newly created file at the original path with the same provider and password
    ''' string. Any failure is reported as OpenNewDataFileError.
    ''' </summary>
    Private Function OpenNewDataFile(ByVal strDataBase As String, ByVal strProvider As String) As Integer
        If strProvider.Trim.ToUpper() = "JET" Then
            Try
                oleNewDBConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strDataBase & ";" & "Jet OLEDB:Database Password=admin")
                oleNewDBConnection.Open()
                Return ImportErrors.Sucess
            Catch ex As Exception
                Return ImportErrors.OpenNewDataFileError
            End Try
        End If
    End Function


    ''' <summary>
    ''' The year and version fields are set only by the constructor and stay fixed for the life of
    ''' the instance.
    ''' </summary>
    Private intVelroVioHRCurrenYear As Integer
    Private strVelroVioHRCurrentVersions As String
    ''' <summary>
    ''' The path and provider are filled either by CheckDataFileVersion or by the path overload of
    ''' UpgradeToNewDataFile. After the backup step, the path names the new file rather than the old
    ''' one.
    ''' </summary>
    Private strExistingDataFilePath As String = ""
    Private strExistingDataProvider As String = ""
    ''' <summary>
    ''' Set only by CreateBackupOfExistingDataFile. Both the old-data connection and the restore
    ''' step depend on it.
    ''' </summary>
    Private strBackUpDataFilePath As String = ""

    ''' <summary>
    ''' Copies each table in a fixed order, with pbconv stepping per table and pbProg per row.
    ''' Lookup tables come ahead of the tables that hold their IDs: BenefitList before EmpBenefits,
    ''' ReviewSectionList before EmpReviewDetails, and JournalEntryTypes and JournalStatusList
    ''' before Journal. The first per-table error code is kept and returned after the copy; an
    ''' exception reaching the outer Catch gives ImportProcessError.
    ''' </summary>
    Private Function ImportRecordsFromExistingDBToNewDB(ByVal strProvider As String) As Integer
        Dim result As Integer = 0
        Dim strCommandText As String = ""
        ' Cleared before each run so an error from an earlier call on this instance is not
        ' reported again.
        ieReturnErrorCode = ImportErrors.Sucess
        If strProvider.Trim.ToUpper() = "JET" Then
            Try

                ''''''''''''''''''''''''''''''''''''''''''
                '  Show Message Window
                ''''''''''''''''''''''''''''''''''''''''''
                msgForm.DefInstance.cmdCancel.Visible = False
                ' The progress form is shown before the long copy. DoEvents processes pending
                ' window messages so the form draws before the copy keeps the thread busy.
                msgForm.DefInstance.Show()
                msgForm.DefInstance.TopLevel = True
                msgForm.DefInstance.BringToFront()
                Application.DoEvents()

                ''''''''''''''''''''''''''''''''''''''''''
                '   Set the progress bar...
                ''''''''''''''''''''''''''''''''''''''''''
                msgForm.DefInstance.pbconv.Value = 0

                'Import records...
                '------------------------------------------------------------------------------------------------------------
                'Import Records into BQHRCompany table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("BQHRCompany")
                ' pbconv goes up by 4 for each of the 24 tables from BQHRCompany to Forms, so it
                ' stands at 96 when Prefrences starts; Prefrences adds no step. The Refresh calls
                ' repaint the labels and bars directly because no message loop runs between
                ' tables.
                msgForm.DefInstance.Text1.Text = "Importing Records To BQHRCompany"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                ' Each table's result is overwritten by the next call and never checked here.
                ' Failures are remembered only through ieReturnErrorCode, so the copy carries on
                ' to the next table after one fails.
                result = DisImportRecordsIntoGivenTable(strCommandText, "BQHRCompany")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMP table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("Emp")
                msgForm.DefInstance.Text1.Text = "Importing Records To Emp"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "Emp")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into BENEFITLIST table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("BenefitList")
                msgForm.DefInstance.Text1.Text = "Importing Records To BenefitList"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                ' Four lookup tables are emptied in the new file and then copied with explicit
                ' INSERT statements through ConImportRecordsIntoGivenTable: BenefitList,
                ' ReviewSectionList, JournalEntryTypes and JournalStatusList. Emptying first means
                ' the copied IDs replace whatever rows the new file held instead of clashing with
                ' them.
                result = DeleteRecords("DELETE FROM BenefitList")
                result = ConImportRecordsIntoGivenTable(strCommandText, "BenefitList")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPBENEFITS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpBenefits")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpBenefits"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpBenefits")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPBENEFITUSAGE table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpBenefitUsage")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpBenefitUsage"
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpBenefitUsage")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPCONTACTS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpContacts")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpContacts"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpContacts")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPGROUP table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpGroup")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpGroup"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpGroup")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPGROUPDETAIL table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpGroupDetail")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpGroupDetail"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpGroupDetail")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPINCIDENTS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpIncidents")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpIncidents"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpIncidents")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPPAYROLL table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpPayroll")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpPayroll"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpPayroll")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPREVIEW table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpReview")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpReview"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpReview")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into REVIEWSECTIONLIST table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("ReviewSectionList")
                msgForm.DefInstance.Text1.Text = "Importing Records To ReviewSectionList"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DeleteRecords("DELETE FROM ReviewSectionList")
                result = ConImportRecordsIntoGivenTable(strCommandText, "ReviewSectionList")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPREVIEWDETAILS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpReviewDetails")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpReviewDetails"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpReviewDetails")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPSALARYHISTORY table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpSalaryHistory")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpSalaryHistory"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpSalaryHistory")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into JOURNALENTRYTYPES table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("JournalEntryTypes")
                msgForm.DefInstance.Text1.Text = "Importing Records To JournalEntryTypes"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DeleteRecords("DELETE FROM JournalEntryTypes")
                result = ConImportRecordsIntoGivenTable(strCommandText, "JournalEntryTypes")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into JOURNALSTATUSLIST table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("JournalStatusList")
                msgForm.DefInstance.Text1.Text = "Importing Records To JournalStatusList"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DeleteRecords("DELETE FROM JournalStatusList")
                result = ConImportRecordsIntoGivenTable(strCommandText, "JournalStatusList")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into JOURNAL table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("Journal")
                msgForm.DefInstance.Text1.Text = "Importing Records To Journal"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "Journal")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into BQHRSETTINGS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("BQHRSettings")
                msgForm.DefInstance.Text1.Text = "Importing Records To BQHRSettings"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                ' BQHRSettings is not cleared first, so the copied rows are added beside any rows
                ' the new file already holds.
                result = DisImportRecordsIntoGivenTable(strCommandText, "BQHRSettings")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into MISCELLANEOUS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("Miscellaneous")
                msgForm.DefInstance.Text1.Text = "Importing Records To Miscellaneous"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                ' Miscellaneous is copied before the version stamp at the end, so the copied row
                ' is the one the UPDATE below rewrites.
                result = DisImportRecordsIntoGivenTable(strCommandText, "Miscellaneous")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into BQHRSECURITY table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("BQHRSecurity")
                msgForm.DefInstance.Text1.Text = "Importing Records To BQHRSecurity"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                ' BQHRSecurity is cleared the same way but copied through the adapter path.
                result = DeleteRecords("DELETE FROM BQHRSecurity")
                result = DisImportRecordsIntoGivenTable(strCommandText, "BQHRSecurity")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into USERTABLE table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("UserTable")
                msgForm.DefInstance.Text1.Text = "Importing Records To UserTable"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "UserTable")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPTERMINATION table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpTermination")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpTermination"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpTermination")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into EMPDOCUMENTS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("EmpDocuments")
                msgForm.DefInstance.Text1.Text = "Importing Records To EmpDocuments"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "EmpDocuments")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into FORMS table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("Forms")
                msgForm.DefInstance.Text1.Text = "Importing Records To Forms"
                msgForm.DefInstance.pbconv.Value += 4
                msgForm.DefInstance.Text1.Refresh()
                msgForm.DefInstance.pbconv.Refresh()
                result = DisImportRecordsIntoGivenTable(strCommandText, "Forms")
                '------------------------------------------------------------------------------------------------------------
                'Import Records into PREFERENCES table...
                '------------------------------------------------------------------------------------------------------------
                strCommandText = SetSelectCommand("Prefrences")
                ' Prefrences is copied last and does not move pbconv.
                msgForm.DefInstance.Text1.Text = "Importing Records To Prefrences"
                msgForm.DefInstance.Text1.Refresh()
                ' The table name is spelled as it is in SetSelectCommand's PREFRENCES case, and
                ' the two must stay in step.
                result = DisImportRecordsIntoGivenTable(strCommandText, "Prefrences")

                '''''''''''''''''''''''''''''''''''''''''''''''
                'Write version info to the database
                '''''''''''''''''''''''''''''''''''''''''''''''
                Dim command As New OleDbCommand
                ' The version stamp runs on the new connection inside the same Try as the copy, so
                ' a failure here is reported as ImportProcessError.
                command.Connection = Me.oleNewDBConnection
                ' This first removes any copied row that already carries the current version text.
                ' The UPDATE below then sets VersionNum on every remaining Miscellaneous row,
                ' reusing the one parameter for its single placeholder. Example: a copied row
                ' holding the previous version survives the DELETE and is stamped with the current
                ' version.
                command.CommandText = "DELETE FROM Miscellaneous WHERE VersionNum=?"
                command.Parameters.AddWithValue("VersionNum", strVelroVioHRCurrentVersions & "")
                command.ExecuteNonQuery()
                command.CommandText = "UPDATE Miscellaneous SET VersionNum=?"
                command.ExecuteNonQuery()

                ' The progress form is disposed on both the success path and the exception path.
                msgForm.DefInstance.Dispose()
                ' Per-table results were never checked, so the method returns the first error
                ' noted during the run, or Sucess if none was noted.
                result = ieReturnErrorCode
            Catch exc As Exception
                msgForm.DefInstance.Dispose()
                ' Anything not caught inside the per-table routines lands here. That includes
                ' errors while showing the form, a reader failing to open in
                ' ConImportRecordsIntoGivenTable, and a failed version stamp.
                result = ImportErrors.ImportProcessError
            End Try
        End If
        Return result
    End Function

    ''' <summary>
    ''' Maps a table name to the SELECT used by both copy paths. The same text runs against the old
    ''' file and the new one, so every listed column must exist in both, and a column left out here
    ''' is not copied. The match ignores case and surrounding spaces, and a name with no Case gives
    ''' back the starting text of strCommandText.
    ''' </summary>
    Private Function SetSelectCommand(ByVal strTableName As String) As String
        Dim strCommandText As String = ""
        Try
            Select Case strTableName.Trim.ToUpper
                Case "BQHRCOMPANY"
                    strCommandText = "SELECT CoAddress, CoCity, CoState,"
                    strCommandText &= "CoZip, CoAddress2, CoTaxID, CoEmployerID, CoFYBeginDate,"
                    strCommandText &= "CoFYEndDate, LicKey, CoName, CoPhone, CoFax, CoEmail,"
                    strCommandText &= "CoURL, LastUpdated, QBLinkID, CoCountry, Other1, Other2,"
                    strCommandText &= "Other3, Other4, Other5, CompanyLogo, SBALinkID FROM BQHRCompany"
                Case "BENEFITLIST"
                    strCommandText = "SELECT BenefitTypeID, BenefitName, PeriodUnits,"
                    strCommandText &= "EarnUnits, Period1, EarnRate1, Period2, EarnRate2,"
                    strCommandText &= "Period3, EarnRate3, Period4, EarnRate4, Period5, EarnRate5,"
                    strCommandText &= "Period6, EarnRate6, IsInActive, LastUpdated, BenefitType FROM BenefitList"
                Case "EMP"
                    strCommandText = "SELECT EmployeeID, EmpFName, EmpMI,"
                    strCommandText &= "EmpLName, EmpSalt, EmpCompany, EmpStreet, EmpStreet2,"
                    strCommandText &= "EmpCity, EmpState, EmpZip, EmpCountry, EmpSSN, EmpTitle,"
                    strCommandText &= "EmpPhone, EmpHPhone, EmpCellPhone, EmpPager, EmpFax,"
                    strCommandText &= "EmpEmail, EmpURL, EmpBillRate, EmpCostRate, EmpOTBillRate,"
                    strCommandText &= "EmpOTCostRate, EmpDepartment, EmpBirthDate, EmpDateHired,"
                    strCommandText &= "EmpDateReleased, EmpManager, BQUser, Status, EmpReview1Freq,"
                    strCommandText &= "EmpReview2Freq, EmpMemo, LastUpdated, EmpPicture FROM Emp"
                Case "EMPBENEFITS"
                    strCommandText = "SELECT EmployeeID, BenefitTypeID, StartDate,"
                    strCommandText &= "EndDate, LastUpdate FROM EmpBenefits"
                Case "EMPBENEFITUSAGE"
                    strCommandText = "SELECT EmployeeID, BenefitUsageID, StartDate,"
                    strCommandText &= "EndDate, Description, TotalDaysOff, BenefitTypeID,"
                    strCommandText &= "ApprovedBy, Notes, LastUpdated FROM EmpBenefitUsage"
                Case "EMPCONTACTS"
                    strCommandText = "SELECT ContactID, EmployeeID, ContactName,"
                    strCommandText &= "ContactRelation, ContactPhone, ContactHPhone, ContactCellPhone,"
                    strCommandText &= "ContactStreet, ContactStreet2, ContactCity,ContactState, ContactZip,"
                    strCommandText &= "ContactCountry, isEmergencyContact, ContactFax, LastUpdated FROM EmpContacts"
                Case "EMPGROUP"
                    strCommandText = "SELECT EGID, EGName, LastUpdated FROM EmpGroup"
                Case "EMPGROUPDETAIL"
                    strCommandText = "SELECT EGDetailID, EmployeeID, EGID, LastUpdated FROM EmpGroupDetail"
                Case "EMPINCIDENTS"
                    strCommandText = "SELECT IncidentID, EmployeeID, IncidentType,"
                    strCommandText &= "IncidentDate, IncidentTime, ReportDate, ReportTime,"
                    strCommandText &= "ReportedBy, Location, Misc1, Misc2, isExternal,"
                    strCommandText &= "Description, IsInActive, LastUpdate FROM EmpIncidents"
                Case "EMPPAYROLL"
                    strCommandText = "SELECT EmployeeID, EPSalary, EPPayPeriod, EPFedStatus, EPFedAllow,"
                    strCommandText &= "EPFedExtra, EPStateStatus, EPStatesWH, EPStatesUI, EPStateW2ID,"
                    strCommandText &= "EPPayItemsWH, EPPayItemsSUI, EPStateAllow, EPStateExtra, EPStateMisc,"
                    strCommandText &= "EPLocalStatus, EPLocalAllow, EPLocalW2ID, EPFedTax, EPSSec, EPMCare,"
                    strCommandText &= "EPFuta, EPPension, EPDeferred, EPDateLastRaise, EPStateDI, EPPayItemsStateDI,"
                    strCommandText &= "EmpBankRtng, EmpBankAcct, EmpAutoDeposit, EmpPensionAmt, EmpPensionPerc,"
                    strCommandText &= "EmpCafeteriaAmt, EmpCafeteriaPerc, EmpMedAmt, EmpMedPerc, EmpDentAmt,"
                    strCommandText &= "EmpDentPerc, EmpVisAmt, EmpVisPerc, EmpOtherDeduct1Amt, EmpOtherDeduct1Perc,"
                    strCommandText &= "EmpOtherDeduct2Amt, EmpDefPymt, EmpDefPymtPerc, StandardDayHours, StandardWeekHours,"
                    strCommandText &= "AutoOTCheck, EmpOtherDeduct2Perc, LastUpdated FROM EmpPayroll"
                Case "EMPREVIEW"
                    strCommandText = "SELECT ReviewID, EmployeeID, ReviewerID, NextReview,"
                    strCommandText &= "ReviewDate, ReviewType, Location, LastUpdated FROM EmpReview"
                Case "REVIEWSECTIONLIST"
                    strCommandText = "SELECT  SectionID, SectionName, SectionDetailedDesc, LastUpdated FROM ReviewSectionList"
                Case "EMPREVIEWDETAILS"
                    strCommandText = "SELECT ReviewDetailID, ReviewID, SectionID, SectionScore,"
                    strCommandText &= "SectionGrade, GradedBy, Notes, LastUpdate FROM EmpReviewDetails"
                Case "EMPSALARYHISTORY"
                    strCommandText = "SELECT EmpDataID, EmployeeID, EffectiveDate, HoursPerWeek,"
                    strCommandText &= "GrossAnnualSalary, PayCheck, Misc, Commissions,"
                    strCommandText &= "Bonus, CostofBenefits, Title, LastUpdated FROM EmpSalaryHistory"
                Case "JOURNALENTRYTYPES"
                    strCommandText = "SELECT EntryTypeID, EntryName, IsInActive, LastUpdate FROM JournalEntryTypes"
                Case "JOURNALSTATUSLIST"
                    strCommandText = "SELECT StatusID, StatusName, IsInActive, LastUpdated FROM JournalStatusList"
                Case "JOURNAL"
                    strCommandText = "SELECT EntryID, EmployeeID, RecordDate, RecordedBy, ReportedBy,"
                    strCommandText &= "EntryTypeID, Note1, Note2, Status, LastUpdated FROM Journal"
                Case "BQHRSETTINGS"
                    strCommandText = "SELECT ParamName, ParamValue FROM BQHRSettings"
                Case "BQLICENSE"
                    strCommandText = "SELECT ProductCode, LicKey, NumofUsers, LastUpdated FROM BQLicense"
                Case "MISCELLANEOUS"
                    strCommandText = "SELECT VersionNum, LastUpdateOn, LastUpdateBy,"
                    strCommandText &= "LastBackedUpOn, LastCompactOn, LastUpdated FROM Miscellaneous"
                Case "BQHRSECURITY"
                    strCommandText = "SELECT ModuleID, EmployeeID, Settings FROM BQHRSecurity"
                Case "USERTABLE"
                    strCommandText = "SELECT UserID, EmployeeID, Misc1, Misc2, LoginTime FROM UserTable"
                Case "EMPTERMINATION"
                    strCommandText = "SELECT EmployeeID, TerminationType, TerminationReason, LastDayWorked,"
                    strCommandText &= "ReleaseDate, TerminationNotes, RecommendedRehiring,"
                    strCommandText &= "ProtestUnemployment, SeverancePaid, SeveranceDescription,"
                    strCommandText &= "Deceased FROM EmpTermination"
                Case "EMPDOCUMENTS"
                    strCommandText = "SELECT EmployeeID, DocumentType, FileID, FilePath, LastModified FROM EmpDocuments"
                Case "FORMS"
                    strCommandText = "SELECT FormID, CategoryID, FormName, FilePath FROM Forms"
                Case "PREFRENCES"
                    strCommandText = "SELECT ParamName, ParamValue FROM Prefrences"
            End Select
            Return strCommandText
        Catch exc As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Copies one table through two DataAdapters running the same SELECT. The old adapter fills
    ''' exISData with the rows to copy. The new adapter fills ClientDS with the new table's current
    ''' rows and lets OleDbCommandBuilder derive an INSERT from those columns. Each old row is
    ''' marked Added, imported into ClientDS, and written at once by Update.
    ''' </summary>
    Private Function DisImportRecordsIntoGivenTable(ByVal strCommandText As String, _
                       ByVal strTableName As String) As Integer
        Dim exISData As New DataSet
        Dim ClientDS As New DataSet
        Try
            Dim command As OleDbCommandBuilder
            ' Both adapters are created fresh for every table, so the command builder always
            ' matches the table being copied.
            oleExistingDBAdapter = New OleDbDataAdapter(strCommandText, Me.oleExistingDBConnection)
            oleNewDBAdapter = New OleDbDataAdapter(strCommandText, Me.oleNewDBConnection)
            oleExistingDBAdapter.Fill(exISData, strTableName)

            'filling a dataset doesn't define some characters and how it stores the data...
            'so you have to define that and set the CommandBuilder...
            command = New OleDbCommandBuilder(Me.oleNewDBAdapter)
            ' Filling from the new file gives ClientDS a table whose columns come from the new
            ' database and whose starting row count drives the record counter.
            oleNewDBAdapter.Fill(ClientDS, strTableName)

            'set the progress bars value to 0...
            msgForm.DefInstance.pbProg.Value = 0
            ' pbProg restarts at 0 for each table, while pbconv tracks progress across tables.
            msgForm.DefInstance.pbProg.Refresh()

            ' An empty source table skips the loop, so the division by the row count below is
            ' never evaluated with zero.
            For Each existingdbRow As DataRow In exISData.Tables(strTableName).Rows
                Try
                    ' Rows loaded by Fill are Unchanged. SetAdded marks each one Added, and
                    ' ImportRow keeps that state, so Update sends an INSERT for it instead of
                    ' skipping it.
                    existingdbRow.SetAdded()

                    ' The counter shows the rows in ClientDS plus one over the source row count.
                    ' ClientDS starts with whatever the new table already held. With an empty new
                    ' table and 5 source rows it reads 1/5 through 5/5; with 2 rows already there
                    ' it starts at 3/5.
                    msgForm.DefInstance.txtProg.Text = "Importing Record " & (CInt((ClientDS.Tables(strTableName).Rows.Count + 1))).ToString & "/" & CInt(exISData.Tables(strTableName).Rows.Count).ToString
                    msgForm.DefInstance.txtProg.Refresh()

                    ' The step is 100 divided by the row count, rounded up, and is added only
                    ' while the total stays at or below 100. Example: 7 rows give a step of 15, so
                    ' the bar reaches 90 after six rows and the seventh step (to 105) is skipped.
                    ' 3 rows give 34, stopping at 68.
                    If (msgForm.DefInstance.pbProg.Value + System.Math.Ceiling((CDbl(100) / CInt(exISData.Tables(strTableName).Rows.Count)))) <= 100 Then
                        msgForm.DefInstance.pbProg.Value = msgForm.DefInstance.pbProg.Value + CInt(System.Math.Ceiling((CDbl(100) / CInt(exISData.Tables(strTableName).Rows.Count))))
                    End If

                    msgForm.DefInstance.pbProg.Refresh()

                    ' ImportRow copies the values and the Added state into ClientDS. After each
                    ' Update the written row is no longer pending, so the next Update sends only
                    ' the newly imported row.
                    ClientDS.Tables(strTableName).ImportRow(existingdbRow)

                    ' Update runs once per row, so each record is written as soon as it is
                    ' imported rather than in one batch. A row whose import or write throws ends
                    ' this table with ImportTableError; rows already written stay in the new file.
                    oleNewDBAdapter.Update(ClientDS, strTableName)

                Catch exf As Exception
                    ' Returning inside the loop ends this table at the first failed row.
                    ' NoteImportError records the code only if it is the first error of the run.
                    Return NoteImportError(ImportErrors.ImportTableError)
                End Try
            Next
            ' Reached only after every source row has been imported and written.
            Return ImportErrors.Sucess
        Catch ex As Exception
            ' Failures before the loop also end the table with ImportTableError. These include
            ' filling either DataSet and building the commands, for example a SELECT naming a
            ' column one file lacks.
            Return NoteImportError(ImportErrors.ImportTableError)
        End Try


    End Function

    ''' <summary>
    ''' Copies one lookup table with a DataReader on the old file and hand-written INSERTs on the
    ''' new one. Only BenefitList, JournalEntryTypes, JournalStatusList and ReviewSectionList have a
    ''' Case here, and the name is compared exactly, with no case folding. OLE DB parameters bind by
    ''' position, so each AddWithValue sequence must follow its INSERT column list.
    ''' </summary>
    Private Function ConImportRecordsIntoGivenTable(ByVal strCommandText As String, _
                         ByVal strTableName As String) As Integer
        Dim sqlInsert As String

        Dim exISDBCommand As New OleDbCommand(strCommandText, oleExistingDBConnection)
        ' The reader is opened before the Try, so an error opening it is not handled here and
        ' passes up to the caller's outer handler.
        Dim exRecordSet As OleDbDataReader = exISDBCommand.ExecuteReader()

        ' The command is created with the SELECT text only to bind it to the new connection. Its
        ' text is replaced by the INSERT before every execution.
        Dim newDBCommand As New OleDbCommand(strCommandText, oleNewDBConnection)

        Try
            While exRecordSet.Read()
                Try
                    ' The same command object is reused for every row and AddWithValue appends, so
                    ' the previous row's parameters are cleared first.
                    newDBCommand.Parameters.Clear()

                    ' Each Case must match the caller's spelling exactly, since this Select Case
                    ' does not trim or upper-case the name.
                    Select Case strTableName
                        Case "BenefitList"
                            sqlInsert = "INSERT INTO BenefitList(BenefitTypeID, BenefitName, PeriodUnits,"
                            sqlInsert &= "EarnUnits, Period1, EarnRate1, Period2, EarnRate2,"
                            sqlInsert &= "Period3, EarnRate3, Period4, EarnRate4, Period5, EarnRate5,"
                            sqlInsert &= "Period6, EarnRate6, IsInActive, LastUpdated, BenefitType) VALUES("
                            sqlInsert &= "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
                            ' Values pass through as the reader returns them, so a DBNull in the
                            ' old row is inserted as a null in the new one.
                            newDBCommand.Parameters.AddWithValue("BenefitTypeID", exRecordSet.Item("BenefitTypeID"))
                            newDBCommand.Parameters.AddWithValue("BenefitName", exRecordSet.Item("BenefitName"))
                            newDBCommand.Parameters.AddWithValue("PeriodUnits", exRecordSet.Item("PeriodUnits"))
                            newDBCommand.Parameters.AddWithValue("EarnUnits", exRecordSet.Item("EarnUnits"))
                            newDBCommand.Parameters.AddWithValue("Period1", exRecordSet.Item("Period1"))
                            newDBCommand.Parameters.AddWithValue("EarnRate1", exRecordSet.Item("EarnRate1"))
                            newDBCommand.Parameters.AddWithValue("Period2", exRecordSet.Item("Period2"))
                            newDBCommand.Parameters.AddWithValue("EarnRate2", exRecordSet.Item("EarnRate2"))
                            newDBCommand.Parameters.AddWithValue("Period3", exRecordSet.Item("Period3"))
                            newDBCommand.Parameters.AddWithValue("EarnRate3", exRecordSet.Item("EarnRate3"))
                            newDBCommand.Parameters.AddWithValue("Period4", exRecordSet.Item("Period4"))
                            newDBCommand.Parameters.AddWithValue("EarnRate4", exRecordSet.Item("EarnRate4"))
                            newDBCommand.Parameters.AddWithValue("Period5", exRecordSet.Item("Period5"))
                            newDBCommand.Parameters.AddWithValue("EarnRate5", exRecordSet.Item("EarnRate5"))
                            newDBCommand.Parameters.AddWithValue("Period6", exRecordSet.Item("Period6"))
                            newDBCommand.Parameters.AddWithValue("EarnRate6", exRecordSet.Item("EarnRate6"))
                            newDBCommand.Parameters.AddWithValue("IsInActive", exRecordSet.Item("IsInActive"))
                            newDBCommand.Parameters.AddWithValue("LastUpdated", exRecordSet.Item("LastUpdated"))
                            newDBCommand.Parameters.AddWithValue("BenefitType", exRecordSet.Item("BenefitType"))

                        Case "JournalEntryTypes"
                            sqlInsert = "INSERT INTO JournalEntryTypes(EntryTypeID, EntryName,"
                            sqlInsert &= "IsInActive, LastUpdate) VALUES("
                            sqlInsert &= "?, ?, ?, ?)"
                            newDBCommand.Parameters.AddWithValue("EntryTypeID", exRecordSet.Item("EntryTypeID"))
                            newDBCommand.Parameters.AddWithValue("EntryName", exRecordSet.Item("EntryName"))
                            newDBCommand.Parameters.AddWithValue("IsInActive", exRecordSet.Item("IsInActive"))
                            newDBCommand.Parameters.AddWithValue("LastUpdate", exRecordSet.Item("LastUpdate"))

                        Case "JournalStatusList"
                            sqlInsert = "INSERT INTO JournalStatusList(StatusID, StatusName,"
                            sqlInsert &= "IsInActive, LastUpdated) VALUES("
                            sqlInsert &= "?, ?, ?, ?)"
                            newDBCommand.Parameters.AddWithValue("StatusID", exRecordSet.Item("StatusID"))
                            newDBCommand.Parameters.AddWithValue("StatusName", exRecordSet.Item("StatusName"))
                            newDBCommand.Parameters.AddWithValue("IsInActive", exRecordSet.Item("IsInActive"))
                            newDBCommand.Parameters.AddWithValue("LastUpdated", exRecordSet.Item("LastUpdated"))
                        ' ReviewSectionList keeps its SectionID values, which EmpReviewDetails
                        ' rows copied later refer to by the same column.
                        Case "ReviewSectionList"
                            sqlInsert = "INSERT INTO ReviewSectionList(SectionID, SectionName,"
                            sqlInsert &= "SectionDetailedDesc, LastUpdated) VALUES("
                            sqlInsert &= "?, ?, ?, ?)"
                            newDBCommand.Parameters.AddWithValue("SectionID", exRecordSet.Item("SectionID"))
                            newDBCommand.Parameters.AddWithValue("SectionName", exRecordSet.Item("SectionName"))
                            newDBCommand.Parameters.AddWithValue("SectionDetailedDesc", exRecordSet.Item("SectionDetailedDesc"))
                            newDBCommand.Parameters.AddWithValue("LastUpdated", exRecordSet.Item("LastUpdated"))

                    End Select

                    ' The INSERT text is rebuilt for every row, although only the parameter values
                    ' change between rows.
                    newDBCommand.CommandText = sqlInsert
                    newDBCommand.ExecuteNonQuery()
                Catch ex As Exception
                    ' As in the adapter path, the first row that fails to insert ends this table
                    ' with ImportTableError. Rows already inserted stay in the new file.
                    Return NoteImportError(ImportErrors.ImportTableError)

                End Try
            End While
            ' Reached once Read reports no more rows, with every row inserted.
            Return ImportErrors.Sucess
        Catch exc As Exception
            ' This catches errors raised by Read itself, outside the per-row handler.
            Return NoteImportError(ImportErrors.ImportTableError)
        Finally
            ' The Finally closes the reader on every exit, including the Returns inside the loop.
            ' An open reader keeps the old connection busy, so the next table's SELECT on that
            ' connection would fail.
            exRecordSet.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs one non-query on the new file; here it runs the DELETE statements that empty the lookup
    ''' tables and BQHRSecurity. A failure returns ExecuteQueryError and is noted as the run's error
    ''' if it is the first.
    ''' </summary>
    Private Function DeleteRecords(ByVal strCommandText As String) As Integer
        Try
            Dim newDBCommand As New OleDbCommand(strCommandText, oleNewDBConnection)
            newDBCommand.ExecuteNonQuery()
            Return ImportErrors.Sucess
        Catch ex As Exception
            Return NoteImportError(ImportErrors.ExecuteQueryError)
        End Try
    End Function

    ''' <summary>
    ''' Returns the code it is given and records it only when no earlier error has been recorded.
    ''' Example: DeleteRecords fails on BenefitList with ExecuteQueryError (12), then a later table
    ''' fails with ImportTableError (8); the run still reports 12.
    ''' </summary>
    Private Function NoteImportError(ByVal ieCode As ImportErrors) As Integer
        If ieReturnErrorCode = ImportErrors.Sucess Then ieReturnErrorCode = ieCode
        Return ieCode
    End Function

End Class
