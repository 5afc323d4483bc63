' Build tool for the browser engine stand-in (stubs/mono-webkit), run with mono. Into the folder given
' it writes System.Windows.Forms.dll (and its .config), a copy of Mono's own whose four members that
' Mono leaves unimplemented only forward to the engine's document and browser, and Mono.WebBrowser.dll,
' a copy for compiling only, whose CreateNewWindow delegate returns nothing (Visual Basic cannot
' declare an event of a delegate that returns a value).
Imports System.IO
Imports System.Reflection
Imports Mono.Cecil
Imports Mono.Cecil.Cil

Module SwfPatch
    Private Const MonoLib As String = "/usr/lib/mono/4.5/"

    Sub Main(args As String())
        Directory.CreateDirectory(args(0))
        Using swf = AssemblyDefinition.ReadAssembly(MonoLib & "System.Windows.Forms.dll")
            Dim m = swf.MainModule
            Dim htmlDocument = m.GetType("System.Windows.Forms.HtmlDocument"), browserBase = m.GetType("System.Windows.Forms.WebBrowserBase")
            Dim document = htmlDocument.Fields.First(Function(f) f.Name = "document"), webHost = browserBase.Fields.First(Function(f) f.Name = "webHost")
            Rewrite(htmlDocument.Properties.First(Function(p) p.Name = "DomDocument").GetMethod, document, Nothing)
            Rewrite(browserBase.Properties.First(Function(p) p.Name = "ActiveXInstance").GetMethod, webHost, Nothing)
            Rewrite(htmlDocument.Methods.First(Function(x) x.Name = "ExecCommand"), document, "ExecCommand")
            Rewrite(m.GetType("System.Windows.Forms.WebBrowser").Methods.First(Function(x) x.Name = "ShowPrintPreviewDialog"), webHost, "ShowPrintPreviewDialog")
            swf.Write(Path.Combine(args(0), "System.Windows.Forms.dll"))
            File.Copy("/usr/lib/mono/gac/System.Windows.Forms/4.0.0.0__b77a5c561934e089/System.Windows.Forms.dll.config", Path.Combine(args(0), "System.Windows.Forms.dll.config"), True)
        End Using
        Using browser = AssemblyDefinition.ReadAssembly(MonoLib & "Mono.WebBrowser.dll")
            For Each invoke In browser.MainModule.GetType("Mono.WebBrowser.CreateNewWindowEventHandler").Methods.Where(Function(x) x.Name.EndsWith("Invoke"))
                invoke.ReturnType = browser.MainModule.TypeSystem.Void
            Next
            browser.Write(Path.Combine(args(0), "Mono.WebBrowser.dll"))
        End Using
    End Sub

    ' The body becomes "return field" or, with a name, "field.GetType().InvokeMember(name, ..., field, args)".
    Private Sub Rewrite(method As MethodDefinition, field As FieldDefinition, name As String)
        Dim m = method.Module
        method.Body = New Cil.MethodBody(method)
        Dim il = method.Body.GetILProcessor()
        il.Emit(OpCodes.Ldarg_0)
        il.Emit(OpCodes.Ldfld, field)
        If name IsNot Nothing Then
            il.Emit(OpCodes.Callvirt, m.ImportReference(GetType(Object).GetMethod("GetType")))
            il.Emit(OpCodes.Ldstr, name)
            il.Emit(OpCodes.Ldc_I4, CInt(BindingFlags.InvokeMethod Or BindingFlags.Instance Or BindingFlags.Public))
            il.Emit(OpCodes.Ldnull)
            il.Emit(OpCodes.Ldarg_0)
            il.Emit(OpCodes.Ldfld, field)
            il.Emit(OpCodes.Ldc_I4, method.Parameters.Count)
            il.Emit(OpCodes.Newarr, m.TypeSystem.Object)
            For Each p In method.Parameters
                il.Emit(OpCodes.Dup)
                il.Emit(OpCodes.Ldc_I4, p.Index)
                il.Emit(OpCodes.Ldarg, p)
                If p.ParameterType.IsValueType Then il.Emit(OpCodes.Box, p.ParameterType)
                il.Emit(OpCodes.Stelem_Ref)
            Next
            il.Emit(OpCodes.Callvirt, m.ImportReference(GetType(Type).GetMethod("InvokeMember", {GetType(String), GetType(BindingFlags), GetType(Binder), GetType(Object), GetType(Object())})))
            il.Emit(OpCodes.Pop)
        End If
        il.Emit(OpCodes.Ret)
    End Sub
End Module
