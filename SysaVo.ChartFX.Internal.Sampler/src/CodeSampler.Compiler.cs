using Microsoft.CSharp;
using Microsoft.VisualBasic;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;


namespace SysaVo.ChartFX.Internal.Sampler {
public partial class CodeSampler {
	internal Assembly GetLoadedAssembly(string assemblyname) {
		FileInfo fi = new FileInfo(assemblyname);
		if (!fi.Exists)
			return null;

		return Assembly.LoadFrom(assemblyname);
	}

	internal Assembly GetNewAssembly() {
		ICodeCompiler icodecompiler = GetCompiler();
		BuildCompleteSource();
		Assembly o = CompileCode(GeneratedCode, ref icodecompiler);
		return o;
	}

	internal Assembly CompileCode(string srcobject, ref ICodeCompiler icodecompiler) {
		CompilerParameters cp = new CompilerParameters();
		int i;

		// References are added in reverse order of insertion; duplicates are already excluded by
		// AddReferencedAssembly.
		for (i = colReferencedAssemblies.Count - 1; i >= 0; i--)
			cp.ReferencedAssemblies.Add(colReferencedAssemblies[i]);

		if (sAssemblyPath.Length > 0) {
			cp.OutputAssembly = sAssemblyPath;
		}

		CompilerResults cr = icodecompiler.CompileAssemblyFromSource(cp, srcobject);

		// Each compile replaces the previous messages; only an error, not a warning, makes the build
		// count as failed.
		colErrors.Clear();
		if (cr.Errors.HasErrors) {
            foreach (CompilerError ce in cr.Errors) {
                colErrors.Add(ce.ErrorText);
            }
			return null;
		}

		if (sAssemblyPath.Length == 0)
			sAssemblyPath = cr.PathToAssembly;
		// Loaded from its bytes: a later compile to the same path would otherwise get the old assembly.
		return Assembly.Load(File.ReadAllBytes(cr.PathToAssembly));
	}
}
}
