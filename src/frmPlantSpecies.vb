''' <summary>
''' Lets the user edit a table of plant species, each with a name and twelve monthly values, kept in
''' ks.xml in the program's folder. Load reads the file into a DataSet and binds its first table to
''' the grid, with the name column read-only. Cell validation holds value cells to 0.00 through
''' 9.99. Adding a species appends a row to the table the grid is bound to. Saving writes that same
''' table back to the file, so nothing reaches disk until save.
''' </summary>
Public Class frmPlantSpecies

    Private Sub frmPlantSpecies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strFile As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) 'Get the current runtime directory/folder of the program, information only on start up. 
        If System.IO.File.Exists(strFile + "\ks.xml") Then 'look for .xml file
            Dim reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(strFile + "\ks.xml", New System.Xml.XmlReaderSettings())
            Dim ds As New DataSet
            ds.ReadXml(reader)
            reader.Close()
            DataGridView1.DataSource = ds 'bind the grid to the table in the dataSet

            ' Rebinding to the table means DataSource holds a DataTable, which the save and add
            ' handlers rely on.
            DataGridView1.DataSource = ds.Tables(0)
            DataGridView1.Columns.Item(0).Width = 170
            ' Assumes at least thirteen columns: the name, then twelve monthly values.
            For i = 1 To 12
                DataGridView1.Columns.Item(i).Width = 45
            Next
            DataGridView1.Columns.Item(0).ReadOnly = True

        Else
            MsgBox("No file found")
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            Dim strFile As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
            Dim dt As New DataTable
            ' dt becomes the grid's bound table, so WriteXml stores every edit and added row.
            dt = DataGridView1.DataSource
            dt.WriteXml(strFile + "\ks.xml")
            MsgBox("File updated!")
            DataGridView1.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error writing ks.xml file")
            Main1.WriteLogFile(" ERROR: " + ex.Message)
        End Try
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' The name column is not a number, so it is not checked.
        If e.ColumnIndex = 0 Then
            Exit Sub
        End If

        Dim input As String = e.FormattedValue.ToString()
        ' '1.5' has one digit after the point and is rejected; '1.50' passes, and '2' has no
        ' point, so it skips this check.
        If input.Split("."c).Length > 1 Then
            If input.Split("."c)(1).Length <> 2 Then
                MessageBox.Show("No Two Decimal places")
                e.Cancel = True
                Exit Sub
            End If
        End If

        Dim value As Double = 0

        If Not Double.TryParse(input, value) Then
            MessageBox.Show("Give decimal value")
            e.Cancel = True
            Exit Sub
        End If

        ' 9.99 passes; 10.00 is rejected.
        If value < 0.0 OrElse value > 9.99 Then
            MessageBox.Show("Value out of range (0.00 to 9.99)")
            e.Cancel = True
            Exit Sub
        End If


    End Sub

    Private Sub btnAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNew.Click
        Dim strFile As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        If System.IO.File.Exists(strFile + "\ks.xml") Then
            Dim reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(strFile + "\ks.xml", New System.Xml.XmlReaderSettings())
            Dim ds As New DataSet
            Dim dt As New DataTable
            ds.ReadXml(reader)
            reader.Close()
            dt = ds.Tables(0)
            ' The name check and the new row use the table the grid shows, so edits not yet saved
            ' stay.
            Dim shown As DataTable = If(DataGridView1.DataSource, dt)

            Dim searchStr As String = tbPlantSpecies.Text
            Dim i As Integer = shown.Rows.Count
            For index As Integer = 0 To i - 1
                ' A matching name stops the add before any row is added.
                If searchStr = shown.Rows(index)(0) Then
                    MsgBox("Your currently selected Plant Species is already in use." & vbCrLf & vbCrLf & "Please pick a different name.")
                    ' These clear the copy read from the file, not the grid's table when it has
                    ' one.
                    ds.Clear()
                    dt.Clear()
                    Exit Sub
                End If
            Next


            ' Name plus 0.5 for each of the twelve months; the row exists only in memory until
            ' save.
            shown.Rows.Add(tbPlantSpecies.Text, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5, 0.5)
            DataGridView1.DataSource = shown
            DataGridView1.Refresh()
            MsgBox("You have to edit the monthly data for this new plant species." & vbCrLf & vbCrLf & "Then click save when finished.")
            Main1.WriteLogFile(" ERROR: ")
        Else
            MsgBox("No file found")
        End If
    End Sub

End Class
