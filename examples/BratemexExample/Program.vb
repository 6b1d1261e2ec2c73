Imports Meta.Numerics.Matrices

''' <summary>
''' A few calls of the Bratemex library, each printing what it computed.
''' </summary>
Module Program
    Sub Main()
        ' Both results keep three significant digits; under an invariant culture the library's
        ' tests expect 54900 and "0.0123".
        Console.WriteLine("RoundToValNum(54856.4897857456, 3) = " & MyMath.RoundToValNum(54856.4897857456, 3))
        Console.WriteLine("RoundToValNumTXT(0.012345, 3) = " & MyMath.RoundToValNumTXT(0.012345, 3))

        ' The larger root comes first, so this prints x = 2, 1.
        Dim roots() As Double = MyMath.solveQuadraticEq(1, -3, 2)
        Console.WriteLine("x^2 - 3x + 2 = 0: x = " & roots(0) & ", " & roots(1))

        ' 2x + y = 3 and x + 3y = 5
        Dim A As New SquareMatrix(2)
        ' The indexer takes row, then column, so A holds the two equations row by row.
        A(0, 0) = 2 : A(0, 1) = 1
        A(1, 0) = 1 : A(1, 1) = 3
        ' Substituting y = 3 − 2x into the second equation gives −5x = −4, so this prints x = 0.8
        ' and y = 1.4.
        Dim x As ColumnVector = MyMath.SolveLinearEquations(A, New ColumnVector(3, 5))
        Console.WriteLine("2x + y = 3, x + 3y = 5: x = " & x(0) & ", y = " & x(1))

        Dim a1 As New MyMath.Complex(1, 2), b1 As New MyMath.Complex(3, -1)
        ' (1 + 2i)(3 − i) = 3 + 5i − 2i² = 5 + 5i, and the quotient is (1 + 7i)/10, so the lines
        ' print 5 + 5 i and 0.1 + 0.7 i.
        Console.WriteLine("(1 + 2i) * (3 - 1i) = " & (a1 * b1).ToString())
        Console.WriteLine("(1 + 2i) / (3 - 1i) = " & (a1 / b1).ToString())

        Dim iniFile As String = Path.Combine(Path.GetTempPath(), "BratemexExample.ini")
        ' Deleting first keeps keys from an earlier run out of the listing, and File.Delete does
        ' not throw when the file is absent.
        File.Delete(iniFile)
        INIAccess.INIWrite(iniFile, "Input", "txtNoOfYears", "10")
        INIAccess.INIWrite(iniFile, "Input", "txtKomentar", "first run")
        ' Read with a section only, INIRead returns the key names joined by null characters, which
        ' become commas here.
        Console.WriteLine("INI keys of [Input]: " & INIAccess.INIRead(iniFile, "Input").Replace(ControlChars.NullChar, ", "))
        Console.WriteLine("INI txtNoOfYears = " & INIAccess.INIRead(iniFile, "Input", "txtNoOfYears"))

        Dim box As New MyControls.TextBox()
        box.Text = "2,5"
        Console.WriteLine("TextBox given ""2,5"": GetText = " & box.GetText())

        Dim tree As New MyControls.TreeView()
        Dim root As New MyControls.TreeNode("Apiary")
        root.Nodes.Add(New MyControls.TreeNode("Colony 1"))
        root.Nodes.Add(New MyControls.TreeNode("Colony 2"))
        tree.Nodes.Add(root)
        Dim names As New List(Of String)
        ' Collects the Text of each node that AllNodes yields into one comma-joined line.
        For Each node As MyControls.TreeNode In tree.AllNodes
            names.Add(node.Text)
        Next
        Console.WriteLine("TreeView.AllNodes: " & String.Join(", ", names))
    End Sub
End Module
