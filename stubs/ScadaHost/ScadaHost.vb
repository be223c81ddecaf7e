' Stands in for the SCADA runtime that hosts the parts, which can't be had here: it loads a part's
' built WinTr.dll, creates its WinTr.MainClass, writes the tags given into the public fields of the
' same name, calls Load() once per script cycle and prints every public field after each call.
' Usage: ScadaHost PATH/WinTr.dll CYCLES [Tag=Value ...]
Module ScadaHost
    Sub Main(args As String())
        Dim part As Type = Assembly.LoadFrom(IO.Path.GetFullPath(args(0))).GetType("WinTr.MainClass", True)
        Dim script As Object = Activator.CreateInstance(part)
        For Each tag In args.Skip(2)
            Dim nameAndValue = tag.Split("="c, 2)
            Dim field = part.GetField(nameAndValue(0))
            field.SetValue(script, CTypeDynamic(nameAndValue(1), field.FieldType))
        Next
        For cycle = 1 To CInt(args(1))
            script.Load()
            Console.WriteLine("cycle " & cycle & ": " & String.Join(" ", part.GetFields().Select(Function(f) f.Name & "=" & f.GetValue(script))))
        Next
    End Sub
End Module
