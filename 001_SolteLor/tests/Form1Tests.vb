''' <summary>
''' Drives a shown Form1 through its controls, looked up by name. Each test fills the file list and
''' text boxes, clicks buttons with PerformClick, then reads the job lines collected in cmbKCDw.
''' Each line holds the path, the file name without folder or extension, thickness, material,
''' quantity, rotate and mirror as 1 or 0, and f or b for the side. The tests break if Form1's
''' control names change. The Save test writes to a fixed file on C: and deletes it afterwards.
''' </summary>
Public Class Form1Tests

    ' Shows a new Form1, so that Form1_Load runs and its buttons can be clicked.
    Private Shared Function ShowForm() As Form1
        Dim f As New Form1()
        f.Show()
        Return f
    End Function

    Private Shared Function Ctl(f As Form1, name As String) As Control
        ' Only the form's direct children are searched, so a control inside a panel comes back as
        ' Nothing and the caller's cast then fails with a null reference.
        Return f.Controls(name)
    End Function

    ' Lists two files as Browse does on Windows and fills in the three text boxes.
    Private Shared Sub FillIn(f As Form1)
        Dim files = CType(Ctl(f, "lbFilename"), ListBox)
        files.Items.Add("jobs\bracket.DXF")
        files.Items.Add("jobs\plate.DXF")
        Ctl(f, "tbMaterial").Text = "steel"
        Ctl(f, "tbThick").Text = "2.5"
        Ctl(f, "tbQuantity").Text = "5"
    End Sub

    Private Shared Sub Click(f As Form1, name As String)
        ' PerformClick raises Click only when the button can be selected, which is why ShowForm
        ' shows the form first.
        CType(Ctl(f, name), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub Add_BuildsOneLinePerFileAndEmptiesTheFileList()
        Using f = ShowForm()
            FillIn(f)
            Click(f, "btnAdd")
            Dim lines = CType(Ctl(f, "cmbKCDw"), ComboBox).Items
            Assert.Equal(2, lines.Count)
            ' Example: "bracket" is the file name without its folder and ".DXF", and "1, 0, f"
            ' come from rotate checked, mirror unchecked and the front side.
            Assert.Equal("jobs\bracket.DXF, bracket,,, 2.5, steel,, 5, 1, 0, f", lines(0))
            Assert.Equal("jobs\plate.DXF, plate,,, 2.5, steel,, 5, 1, 0, f", lines(1))
            Assert.Empty(CType(Ctl(f, "lbFilename"), ListBox).Items)
            Assert.True(CType(Ctl(f, "ChkRotate"), CheckBox).Checked)
        End Using
    End Sub

    <Fact>
    Public Sub Add_TakesRotateMirrorAndSideFromTheBoxes()
        Using f = ShowForm()
            FillIn(f)
            CType(Ctl(f, "ChkRotate"), CheckBox).Checked = False
            CType(Ctl(f, "ChkMirror"), CheckBox).Checked = True
            CType(Ctl(f, "RBtnBack"), RadioButton).Checked = True
            Click(f, "btnAdd")
            FillIn(f)
            CType(Ctl(f, "RBtnFront"), RadioButton).Checked = True
            Click(f, "btnAdd")
            Dim lines = CType(Ctl(f, "cmbKCDw"), ComboBox).Items
            ' The first Add filled indices 0 and 1 and the second appended 2 and 3. Rotate and
            ' mirror carry over to the second Add, while the side changes to f.
            Assert.Equal("jobs\bracket.DXF, bracket,,, 2.5, steel,, 5, 0, 1, b", lines(0))
            Assert.Equal("jobs\plate.DXF, plate,,, 2.5, steel,, 5, 0, 1, f", lines(3))
        End Using
    End Sub

    <Fact>
    Public Sub Add_GivesZeroForAnEmptyOrNonNumericBox()
        Using f = ShowForm()
            CType(Ctl(f, "lbFilename"), ListBox).Items.Add("jobs\bracket.DXF")
            ' The material box stays empty and gives a blank field, while the empty thickness and
            ' the non-numeric quantity both come out as 0.
            Ctl(f, "tbQuantity").Text = "five"
            Click(f, "btnAdd")
            Assert.Equal("jobs\bracket.DXF, bracket,,, 0, ,, 0, 1, 0, f", CType(Ctl(f, "cmbKCDw"), ComboBox).Items(0))
        End Using
    End Sub

    <Fact>
    Public Sub Save_WritesTheLinesToATPfilesAndClearsTheLabel()
        Using f = ShowForm()
            FillIn(f)
            Click(f, "btnAdd")
            Click(f, "btnSave")
            ' The Finally block deletes the file even when an assertion fails, so a later run
            ' cannot read old lines.
            Try
                Assert.Equal(New String() {
                    "jobs\bracket.DXF, bracket,,, 2.5, steel,, 5, 1, 0, f",
                    "jobs\plate.DXF, plate,,, 2.5, steel,, 5, 1, 0, f"}, File.ReadAllLines("C:\ATPfiles.txt"))
                Assert.Equal("", Ctl(f, "lblFSaved").Text)
            Finally
                File.Delete("C:\ATPfiles.txt")
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Clear_EmptiesBothListsAndTheTextBoxes()
        Using f = ShowForm()
            FillIn(f)
            Click(f, "btnAdd")
            ' The second FillIn leaves files that were never added, so Clear is checked against a
            ' full job list and a full file list.
            FillIn(f)
            Click(f, "btnClear")
            Assert.Empty(CType(Ctl(f, "cmbKCDw"), ComboBox).Items)
            Assert.Empty(CType(Ctl(f, "lbFilename"), ListBox).Items)
            Assert.Equal("", Ctl(f, "tbMaterial").Text)
            Assert.Equal("", Ctl(f, "tbThick").Text)
            Assert.Equal("", Ctl(f, "tbQuantity").Text)
        End Using
    End Sub
End Class
