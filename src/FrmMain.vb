Public Class FrmMain
    ''' <summary>
    ''' Initialisation of the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim SourcePath As String = Application.StartupPath + "\DT_Dlab_ux1.dll"

            'first check if the needed file DT_Dlab_ux1.dll exists.
            If Not IO.File.Exists(SourcePath) Then
                MessageBox.Show("An Error is occuring during the initialization!" + vbCr + "Appliation stops", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' End stops the process at once, so no code after this check runs without the
                ' source DLL.
                Application.Exit()
                End
            End If

            'Hide the Status Picturboxes
            Pb1.Visible = False
            Pb2.Visible = False
            Pb3.Visible = False
            Pb4.Visible = False
            Pb5.Visible = False
            Pb11.Visible = False
            Pb21.Visible = False
            Pb31.Visible = False
            Pb41.Visible = False
            Pb51.Visible = False

            'everything is prepared; then Form should be ready to use.
        Catch ex As Exception
            MessageBox.Show("An Error is occuring during the initialization!" + vbCr + "Appliation stops", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Application.Exit()
            End
        End Try
    End Sub
    ''' <summary>
    ''' Modify the ini file with the required lines: DLL8=DT_DLAB_UX1.DLL
    '''                                                               Index=DLLSlot number
    ''' </summary>
    ''' <param name="Path">Path to the ini file</param>
    ''' <param name="Data">All Lines of the ini File within string array</param>
    ''' <param name="index">position of the free slot's line in Data</param>
    ''' <returns>Boolean True when the process worked</returns>
    ''' <remarks>The ini file should not exceed a maximal size of 2 MB; read it in a string array and write it back.</remarks>
    Private Function WriteIni(ByVal Path As String, ByVal Data() As String, ByVal index As Long) As Boolean
        Dim _streamWriter As IO.StreamWriter
        Dim Zeile() As String
        Dim lineIndex As Long
        Try
            _streamWriter = New IO.StreamWriter(Path)
            ' Every element of Data is written. If the file ends with a line feed, the last
            ' element is the empty text after it.
            While Data.Length > lineIndex
                If lineIndex = index Then
                    Zeile = Data(lineIndex).Split("=")
                    ' The old value, with any carriage return at its end, is dropped here, so
                    ' WriteLine supplies the full line ending. For example, "DLL2=DLAB_UX2.DLL"
                    ' becomes "DLL2=DT_DLAB_UX1.DLL".
                    Data(lineIndex) = Zeile(0) + "=DT_DLAB_UX1.DLL"
                    _streamWriter.WriteLine(Data(lineIndex))
                Else
                    ' Splitting on line feed leaves any carriage return at the end of each line,
                    ' so the other lines get only a line feed back, none after the last element,
                    ' and keep their original ending.
                    _streamWriter.Write(Data(lineIndex) + If(lineIndex < Data.Length - 1, vbLf, ""))
                End If
                lineIndex = lineIndex + 1
            End While
            _streamWriter.Close()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Process of reading the ini file and find a empty slot
    ''' </summary>
    ''' <param name="Path">path to ini file needs to be analyzed and modified</param>
    ''' <returns>True when the ini file was modified correctly</returns>
    ''' <remarks>Only one ini file is important for the driver to know by which slot number the driver is known</remarks>
    Private Function ReadOutIni(ByVal Path As String) As Boolean
        Dim _stream As IO.StreamReader
        Dim DLLslot As Byte
        Dim data, value As String
        Dim index As Long = 0
        Dim fertig As Boolean = False
        Dim lines() As String
        DLLslot = 1

        Try
            _stream = New IO.StreamReader(Path)
            data = _stream.ReadToEnd
            lines = data.Split(vbLf)
            _stream.Close()

            'check if the driver is installed in the DasyLab.ini
            While (lines.Length > index)
                value = lines(index)
                If (value.IndexOf("DT_DLAB_UX1.DLL") > -1) Then
                    fertig = True
                    Exit While      'found it and leaving
                End If
                index = index + 1
            End While

            'only if the driver is not in DasyLab.ini search for a empty slot
            index = 1
            If (fertig = False) Then
                While (lines.Length > index)  'search available slot
                    value = lines(index)
                    ' A slot counts only when its number matches the counter DLLslot, and it is
                    ' free when its line still holds the name DLAB_UXn.DLL for that same n. For
                    ' example, with DLL1=ABC.DLL and DLL2=DLAB_UX2.DLL, slot 1 moves the counter
                    ' to 2 and the DLL2 line is chosen.
                    If (value.IndexOf("DLL" + DLLslot.ToString) > -1) Then    'check if any DLLx entry is found
                        If (value.IndexOf("DLAB_UX" + DLLslot.ToString + ".DLL") > -1) Then
                            Exit While  'found a DLLx
                        Else
                            DLLslot = DLLslot + 1
                        End If
                    End If
                    index = index + 1
                End While

                If (index = lines.Length) Then       'No empty slot !! 
                    MessageBox.Show("Unfortunately all additional drivers are in using!" + vbCr + "Please update the ini file manually." + vbCr + _
                                    "More information are available in the usermanual UMDTDriver.pdf", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If

                ' index is the position of the chosen slot line in lines, not the slot number.
                ' WriteIni keeps that line's key and replaces only its value.
                fertig = WriteIni(Path, lines, index)
                If Not fertig Then
                    MessageBox.Show("Error during modifing!" + vbCr + "Please update the ini file manually." + vbCr + _
                                    "More information are available in the usermanual UMDTDriver.pdf", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
            Return fertig
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Modifing of the ini files for the several DasyLab versions
    ''' </summary>
    ''' <param name="DLVersion">DasyLab Version which ini file should be modified</param>
    ''' <returns>Boolean true when the function works properly</returns>
    ''' <remarks>For DasyLab is it recommened to do the same modification inside the ini files of each language</remarks>
    Private Function FileModifier(ByVal DLVersion As Byte) As Boolean
        Dim Path As String
        Dim fertig As Boolean

        Try
            Path = Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments) + "\DASYLab"

            'choose DasyLab Version and corresponding documents folder 
            Select Case DLVersion
                ' Version 9 keeps its ini in the program folder, not in the shared documents
                ' folder, and handles only that single file.
                Case 9
                    'in case of xp, win7 or win8 on X64 the 32bit differs from 64 bit
                    If Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE").Contains("64") Then
                        Path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
                    Else
                        Path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
                    End If
                    Path = Path + "\DASYLab 9.0\DASYLab.ini"

                    If IO.File.Exists(Path) Then
                        Return ReadOutIni(Path)
                    Else
                        Return False
                    End If
                Case 10
                    ' A version not listed here leaves Path at the DASYLab documents folder
                    ' itself.
                    Path = Path + "\10.0.0"
                Case 11
                    Path = Path + "\11.0.0"
                Case 12
                    Path = Path + "\12.0.0"
                Case 13
                    Path = Path + "\13.0.0"
            End Select

            'German Version
            Dim _PathG As String = Path + "\ger"
            ' The German ini is modified first. If that fails, the English ini is not attempted.
            If IO.Directory.Exists(_PathG) Then
                _PathG = _PathG + "\DasyLab.ini"
                If IO.File.Exists(_PathG) Then
                    fertig = ReadOutIni(_PathG)     'Modify German DasyLab.ini
                    If Not fertig Then
                        Return fertig
                    End If
                End If
            End If

            'English Version
            Dim _PathEng As String = Path + "\eng"
            If IO.Directory.Exists(_PathEng) Then
                _PathEng = _PathEng + "\DasyLab.ini"
                If IO.File.Exists(_PathEng) Then
                    fertig = ReadOutIni(_PathEng)   'Modify English DasyLab.ini
                End If
            End If
            ' If neither language folder holds a DasyLab.ini, fertig is never set and False is
            ' returned.
            Return fertig

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Copy the DT_DLAB_UX1.DLL into the DasyLab Version directories
    ''' </summary>
    ''' <param name="DLVersion">DasyLab Version which directory</param>
    ''' <returns>Boolean true when the function works properly</returns>
    ''' <remarks></remarks>
    Private Function FileCopy(ByVal DLVersion As Byte) As Boolean
        Dim Path As String
        Dim SourcePath As String = Application.StartupPath + "\DT_Dlab_ux1.dll"

        Try
            'in case of xp, win7 or win8 on X64 the 32bit differs from 64 bit
            If Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE").Contains("64") Then
                Path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
            Else
                Path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            End If
            'Select DasyLab Version and Directory
            Select Case DLVersion
                Case 9
                    Path = Path + "\DASYLab 9.0"
                Case 10
                    Path = Path + "\DASYLab 10.0"
                Case 11
                    Path = Path + "\DASYLab 11.0"
                Case 12
                    Path = Path + "\DASYLab 12.0"
                Case 13
                    Path = Path + "\DASYLab 13.0"
            End Select

            ' A missing program folder is not treated as an error: nothing is copied and True is
            ' still returned.
            If IO.Directory.Exists(Path) Then
                Path = Path + "\DT_Dlab_ux1.dll"
                ' File.Copy without overwrite throws when the target exists, so the old copy is
                ' deleted first.
                If IO.File.Exists(Path) Then IO.File.Delete(Path)  ' First delete the old file
                IO.File.Copy(SourcePath, Path) 'copy the actual version into the directory
            End If
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Main Process of working through the installation steps
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnInstall_Click(sender As Object, e As EventArgs) Handles BtnInstall.Click
        Dim bValue As Boolean = False

        Try
            ' The button stays disabled while the selected versions are processed, so a second
            ' click cannot start an overlapping run.
            BtnInstall.Enabled = False

            'Hide the Status Picturboxes
            Pb1.Visible = False
            Pb2.Visible = False
            Pb3.Visible = False
            Pb4.Visible = False
            Pb5.Visible = False
            Pb11.Visible = False
            Pb21.Visible = False
            Pb31.Visible = False
            Pb41.Visible = False
            Pb51.Visible = False

            If CbDL9.Checked Then     'Processing DasyLab 9.0
                bValue = FileModifier(9)

                ' The DLL is copied only after the ini registration succeeded, so a failed
                ' registration leaves the program folder unchanged.
                If bValue Then bValue = FileCopy(9)

                If bValue Then
                    ' Pb1 to Pb5 mark success and Pb11 to Pb51 mark failure. Each pair sits at the
                    ' same spot, so only one of the two may be visible.
                    Pb1.Visible = True
                Else
                    Pb11.Visible = True
                End If
            End If


            If cbDL10.Checked Then    'Processing DasyLab 10.0
                ' bValue is reset for each version so the previous version's result cannot carry
                ' over.
                bValue = False
                bValue = FileModifier(10)

                If bValue Then bValue = FileCopy(10)

                If bValue Then
                    Pb2.Visible = True
                Else
                    Pb21.Visible = True
                End If

            End If

            If cbDL11.Checked Then    'Processing DasyLab 11.0
                bValue = False
                bValue = FileModifier(11)

                If bValue Then bValue = FileCopy(11)

                If bValue Then
                    Pb3.Visible = True
                Else
                    Pb31.Visible = True
                End If
            End If

            If cbDL12.Checked Then    'Processing DasyLab 12.0
                bValue = False
                bValue = FileModifier(12)

                If bValue Then bValue = FileCopy(12)

                If bValue Then
                    Pb4.Visible = True
                Else
                    Pb41.Visible = True
                End If

            End If

            If cbDL13.Checked Then    'Processing DasyLab 13.0
                bValue = False
                bValue = FileModifier(13)

                If bValue Then bValue = FileCopy(13)

                If bValue Then
                    Pb5.Visible = True
                Else
                    Pb51.Visible = True
                End If
            End If

            'Reset the Check Boxes
            CbDL9.Checked = False
            cbDL10.Checked = False
            cbDL11.Checked = False
            cbDL12.Checked = False
            cbDL13.Checked = False

        Catch ex As Exception
            MessageBox.Show("Error during installation." + vbCr + "Installation aborted!", "Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' This is outside the Try, so the button is enabled again even after an exception.
        BtnInstall.Enabled = True
    End Sub


End Class
