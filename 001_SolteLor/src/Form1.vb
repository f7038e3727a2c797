' Builds comma-separated part records from chosen DXF file paths and the form's settings, and
' writes them as lines to a text file. Browse adds paths to a list, and the checkbox, radio and
' text handlers keep the rotate, mirror, side and material fields current. Add turns each listed
' path into a record, using the settings as they are at that moment, then empties the path list.
' Save writes every record to ATPfiles.txt under path, so records are saved only once Add has run.
Imports System.IO.StreamWriter

Public Class Form1

    Dim sw As System.IO.StreamWriter
    Dim fname, pname, material, kcdwStr, side As String
    Dim thick As Single
    Dim rotate, mirror, quantity As Integer
    Dim path As String = "C:\"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These control states match the field defaults set below, so the fields are correct
        ' before any CheckedChanged event fires.
        RBtnFront.Checked = True
        RBtnBack.Checked = False
        ChkRotate.Checked = True

        fname = ""
        pname = "part"
        thick = 0
        rotate = 1
        mirror = 0
        side = "f"
        quantity = 1
        material = ""
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fd As OpenFileDialog = New OpenFileDialog()
        lblFSaved.Text = ""

        fd.Title = "Open File Dialog"
        fd.Filter = "DXF files (*.DXF)|*.DXF|All files (*.*)|*.*"
        ' FilterIndex is 1-based, so 2 starts the dialog on "All files".
        fd.FilterIndex = 2
        fd.Multiselect = True

        If fd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim str As String
            For Each str In fd.FileNames
                ' Drops path ("C:\") from a file on that drive, so C:\jobs\a.DXF is listed as
                ' jobs\a.DXF; a file elsewhere is listed whole.
                If str.StartsWith(path, StringComparison.OrdinalIgnoreCase) Then str = str.Substring(path.Length)
                lbFilename.Items.Add(str)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The 1 or 0 is written as text into each record's rotate slot.
    ''' </summary>
    Private Sub ChkRotate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkRotate.CheckedChanged
        If ChkRotate.Checked = True Then
            rotate = 1
        Else
            rotate = 0
        End If
    End Sub

    Private Sub ChkMirror_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMirror.CheckedChanged
        If ChkMirror.Checked = True Then
            mirror = 1
        Else
            mirror = 0
        End If
    End Sub

    ''' <summary>
    ''' Either radio button toggling raises this on RBtnFront, so "f" or "b" always follows the
    ''' current choice.
    ''' </summary>
    Private Sub RBtnFront_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtnFront.CheckedChanged
        If RBtnFront.Checked = True Then
            side = "f"
        Else
            side = "b"
        End If
    End Sub

    Private Sub tbMaterial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbMaterial.TextChanged
        material = tbMaterial.Text()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The fname field doubles as the loop variable, and each list item is a path string.
        For Each fname In lbFilename.Items
            ' LastIndexOf gives -1 when there is no backslash, so +1 keeps the whole name, for
            ' example "a.DXF" stays "a.DXF".
            pname = fname.Substring((fname.LastIndexOf("\")) + 1)
            ' Cuts the extension: "bracket.DXF" becomes "bracket".
            pname = pname.Substring(0, pname.Length - IO.Path.GetExtension(pname).Length)
            ' Text is converted implicitly; empty or non-numeric input gives 0.
            If IsNumeric(tbThick.Text) Then thick = tbThick.Text Else thick = 0
            If IsNumeric(tbQuantity.Text) Then quantity = tbQuantity.Text Else quantity = 0
            ' With thickness 2, material steel and quantity 5, "jobs\a.DXF" yields "jobs\a.DXF,
            ' a,,, 2, steel,, 5, 1, 0, f", with empty slots between commas.
            kcdwStr = fname & ", " & _
                            pname & ",,, " & _
                            thick.ToString & ", " & _
                            material & ",, " & _
                            quantity.ToString & ", " & _
                            rotate.ToString & ", " & _
                            mirror.ToString & ", " & _
                            side
            cmbKCDw.Items.Add(kcdwStr)
        Next
        lbFilename.Items.Clear()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Opening a StreamWriter on a path overwrites any existing file of that name.
        sw = New IO.StreamWriter(path & "ATPfiles.txt")
        For Each file In cmbKCDw.Items
            sw.WriteLine(file.ToString)
        Next file
        sw.Close()
        lblFSaved.Text = "File Saved"

        Application.DoEvents() 'needed to show "File Saved"

        'This delay should make the above readable.
        Dim x As Integer
        Dim c As Integer
        Dim a As Integer
        ' The loop runs 1000×10000×100 empty iterations on the UI thread before the label is
        ' blanked.
        For a = 1 To 1000
            For c = 1 To 10000
                For x = 1 To 100

                Next
            Next
        Next
        lblFSaved.Text = ""
    End Sub

    ''' <summary>
    ''' This clears the lists and text boxes, but rotate, mirror and side keep their current values.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbKCDw.Items.Clear()
        lbFilename.Items.Clear()
        tbMaterial.Clear()
        tbThick.Clear()
        tbQuantity.Clear()
        lblFSaved.Text = ""
    End Sub

    ''' <summary>
    ''' End stops the whole program at once, without the usual form closing events.
    ''' </summary>
    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        End
    End Sub
End Class
