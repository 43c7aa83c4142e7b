/*
 * Builds C# or Visual Basic source around caller-supplied method bodies, compiles it into an
 * assembly and invokes a named method with one object as its argument. AddMethod appends methods
 * and event hooks to a shared source string. BuildCompleteSource then wraps that string once in
 * imports and a class named by sClassName, and CompileCode turns it into a loaded assembly,
 * filling the error list on failure. The language flag is read both when each method is added and
 * when the head, tail and compiler are chosen, so set it before adding code. An assembly saved to
 * PathToAssembly can later be loaded by path and run without compiling again.
 */
using System;
using System.Collections.Specialized;
using Microsoft.CSharp;
using Microsoft.VisualBasic;
using System.CodeDom.Compiler;
using System.IO;
using System.Reflection;


namespace SysaVo.ChartFX.Internal.Sampler {

// Summary..........This is a code sampler in Visual Basic or C#. Insert your code and
//                  it will generate an assembly that exposes a public method (Run)
//                  which, when called, will run your code. The assembly can be saved
//                  to a path and loaded again to run the method.

public partial class CodeSampler {
	/// <summary>
	/// The Execute overloads add and call a method with this name.
	/// </summary>
	internal const string sDefaultMethodName = "Run";
	/// <summary>
	/// The generated class has no namespace, so MethodInvoke finds it by this plain name.
	/// </summary>
	internal const string sClassName = "SfxDynamicAssembly";
	internal StringCollection colReferencedAssemblies;
	internal StringCollection colNameSpaces;
	internal StringCollection colErrors;
	/// <summary>
	/// Holds only the collected methods until BuildCompleteSource wraps them, and the full
	/// compilable program after that.
	/// </summary>
	internal string sCompleteSource;
	internal string sObjectName;
	internal string sObjectType;
	internal string sAssemblyPath;
	internal bool bVBCode = true;
	/// <summary>
	/// True while methods are being collected into a fresh source. It is false after a build, so
	/// the next AddMethod clears the source first.
	/// </summary>
	internal bool CompleteSourceCLoaded = false;

    public CodeSampler() {
		colReferencedAssemblies = new StringCollection();
		colReferencedAssemblies.Add("System.dll");

		colNameSpaces = new StringCollection();
		colNameSpaces.Add("System");

		colErrors = new StringCollection();
		sAssemblyPath = "";

		// these assume that the code will call the Run method with a chart as the argument
		sObjectName = "chart1";
		sObjectType = "SysaVo.ChartFX.Chart";
    }

	public StringCollection ReferencedAssemblies { get { return colReferencedAssemblies;}}
	/// <summary>
	/// Skips an exact duplicate string and returns the count after the call, whether or not
	/// anything was added.
	/// </summary>
	public int AddReferencedAssembly(string val) {
		if (colReferencedAssemblies.Contains(val) == false)
			colReferencedAssemblies.Add(val);
		return colReferencedAssemblies.Count;
	}

	public StringCollection UsedNameSpaces { get { return colNameSpaces;}}
	public int AddUsedNameSpaces(string val) {
		if (colNameSpaces.Contains(val) == false)
			colNameSpaces.Add(val);
		return colNameSpaces.Count;
	}

	public StringCollection CompilerErrors { get { return colErrors;}}
	public string GeneratedCode { get { return sCompleteSource;}}

	public string PathToAssembly {
		get { return sAssemblyPath; }
		set { sAssemblyPath = value; }
	}

	public string ObjectName { get { return sObjectName; } set { sObjectName = value; }}
	public string ObjectType { get { return sObjectType; } set { sObjectType = value; }}
	public bool IsVBCode { get { return bVBCode; } set { bVBCode = value; }}

	/// <summary>
	/// Appends a CR LF pair, the line ending used for all generated text.
	/// </summary>
	internal void FixEHs(ref string src) {
		src += '\r';
		src += '\n';
	}

	internal ICodeCompiler GetCompiler() {
		if (bVBCode) {
			VBCodeProvider p = new VBCodeProvider();
			return p.CreateCompiler();
		}
		else {
			CSharpCodeProvider p = new CSharpCodeProvider();
			return p.CreateCompiler();
		}
	}

	/// <summary>
	/// With only System in the namespaces, C# yields "using System;", a blank line, "class
	/// SfxDynamicAssembly{" and a marker comment line, each ended by CR LF.
	/// </summary>
	internal string GetHead() {
		string src = "";
		if (bVBCode) {
			for (int i = 0; i < colNameSpaces.Count; i++) {
				src += "Imports " + colNameSpaces[i];
				FixEHs(ref src);
			}
			FixEHs(ref src);
			src += "Public Class " + sClassName;
			FixEHs(ref src);
			src += " 'your code starts here";
		}
		else {
			for (int i = 0; i < colNameSpaces.Count; i++) {
				src += "using " + colNameSpaces[i] + ";";
				FixEHs(ref src);
			}
			FixEHs(ref src);
			src += "class " + sClassName + "{";
			FixEHs(ref src);
			src += "//your code starts here";
		}
		FixEHs(ref src);
		return src;
	}

	internal string GetTail() {
		string src = "";
		FixEHs(ref src);
		if (bVBCode) {
			src += " 'you code ends here";
			FixEHs(ref src);
			src += "End Class";
			FixEHs(ref src);
		}
		else {
			src += " //you code ends here";
			FixEHs(ref src);
			src += " }";
		}
		// Clearing the flag here marks the source as built.
		CompleteSourceCLoaded = false;
		return src;
	}

	/// <summary>
	/// A body is wrapped in a one-parameter method unless it contains the word Public (VB) or
	/// public (C#) anywhere, even inside a comment or string; in that case it is inserted
	/// unchanged. Example: the C# body "chart1.Refresh();" named Run becomes an empty line, then
	/// tab "public void Run(SysaVo.ChartFX.Chart chart1)", tab "{", tab plus the body, and tab "}",
	/// each ending in CR LF.
	/// </summary>
	internal string GetMethodCode(string sMethodCode, string sMethodName) {
		bool check;

		string src = "";

		if (bVBCode) {
			check = !(sMethodCode.IndexOf("Public", 0) == -1);
			if (check == false) {
				FixEHs(ref src);
				// The VB wrapper takes the object ByRef, while the C# wrapper takes it by value.
				src += "\tPublic Sub " + sMethodName + "(ByRef " + sObjectName + " As " + sObjectType + ")";
				FixEHs(ref src);
				src += "\t";
			}

			src += sMethodCode;

			if (check == false) {
				FixEHs(ref src);
				src += "\tEnd Sub";
				FixEHs(ref src);
			}
		}
		else {
            check = !(sMethodCode.IndexOf("public", 0) == -1);
			if (check == false) {
				FixEHs(ref src);
				src += "\tpublic void " + sMethodName + "(" + sObjectType + " " + sObjectName + ")";
				FixEHs(ref src);
				src += "\t{";
				FixEHs(ref src);
				src += "\t";
			}

			src += sMethodCode;
			if (check == false) {
				FixEHs(ref src);
				src += "\t}";
			}
		}
		FixEHs(ref src);
		return src;
	}

	/// <summary>
	/// Starts an empty source on the first method after construction or after a build; later calls
	/// keep appending to it.
	/// </summary>
	internal void CheckCompleteSourceandLoad() {
		if (!CompleteSourceCLoaded) {
			CompleteSourceCLoaded = true;
			sCompleteSource = "";
		}
	}

	internal void BuildCompleteSource() {
		// Head and tail are added around the collected methods once; a source already built is
		// compiled again as it is, and the reset flag makes the next AddMethod start from empty.
		if (CompleteSourceCLoaded || sCompleteSource == null)
			sCompleteSource = GetHead() + sCompleteSource + GetTail();
		CompleteSourceCLoaded = false;
	}

    static internal string GetHandlerName(string sEventName) {
		return "On" + sEventName + "Handler";
	}

	/// <summary>
	/// The generated hook, named Set&lt;event&gt;Handler, subscribes the handler named by
	/// GetHandlerName to the object's event; VB uses AddHandler and ignores sDelegateType. The text
	/// contains Public or public, so AddMethod inserts it unwrapped. The handler is only attached
	/// once the hook has been invoked on the object.
	/// </summary>
	internal string AddCSHookMethod(string sEventName, string sDelegateType) {
		string src = "";
		string sHookName = "Set" + sEventName + "Handler";
		FixEHs(ref src);
		if (bVBCode) {
			src = "\tPublic Sub " + sHookName + " (ByVal " + sObjectName + " As " + sObjectType + ")";
			FixEHs(ref src);
			src += "\t\tAddHandler " + sObjectName + "." + sEventName + ", AddressOf " + GetHandlerName(sEventName);
			FixEHs(ref src);
			src += "\tEnd Sub";
		}
		else {
			src = "\tpublic void " + sHookName + " (" + sObjectType + " " + sObjectName + ")";
			FixEHs(ref src);
			src += "\t{";
			FixEHs(ref src);
			src += "\t\t" + sObjectName + "." + sEventName + " += new " + sDelegateType + " (" + GetHandlerName(sEventName) + ");";
			FixEHs(ref src);
			src += "\t}";
		}
		AddMethod(src, sHookName);
		return sHookName;
	}

	internal void AddCSEventHandler(string sEventName, string sHandlerParamType, string sHandlerParamName, string sHandlerCode) {
		string src = "";
		string sHandlerName = GetHandlerName(sEventName);
		FixEHs(ref src);
		if (bVBCode) {
			src = "\tPublic Sub " + sHandlerName + " (ByVal sender As Object";
			// An empty parameter name gives a handler that takes only sender.
			if (sHandlerParamName.Length > 0) {
				src += ", ByVal " + sHandlerParamName + " As " + sHandlerParamType;
			}

			src += ")";
			FixEHs(ref src);
			src += sHandlerCode;
			FixEHs(ref src);
			src += "\tEnd Sub";
		}
		else {
			src = "\tpublic void " + sHandlerName + " ( object sender";
			if (sHandlerParamName.Length > 0) {
	            src += ", " + sHandlerParamType + " " + sHandlerParamName;
	        }

	        src += ")";
			FixEHs(ref src);
			src += "\t{";
			FixEHs(ref src);
			src += sHandlerCode;
			FixEHs(ref src);
	        src += "\t}";
		}
		AddMethod(src, sHandlerName);
	}

	/// <summary>
	/// Creates an instance of the generated class and calls the named public method with oObject as
	/// its single argument. It returns the object passed in, not the method's return value. It
	/// returns null when the instance, type or method is not found. Exceptions thrown by the
	/// invoked code come back wrapped by reflection.
	/// </summary>
	internal object MethodInvoke(ref object oObject, ref Assembly assembly, string sMethodName) {
		object myInstance = assembly.CreateInstance(sClassName);
        if (myInstance != null)
        {
            Type type = assembly.GetType(sClassName);
            if (type != null)
            {
                MethodInfo mi = type.GetMethod(sMethodName);
                if (mi != null)
                {
                    object[] args = new object[1];
                    args[0] = oObject;
                    mi.Invoke(myInstance, args);
                    return oObject;
                }
            }
        }
		return null;
	}

	// interface
	public void AddMethod(string srccode, string sMethod) {
		CheckCompleteSourceandLoad();
		sCompleteSource += GetMethodCode(srccode, sMethod);
	}

	/// <summary>
	/// Adds both a hook and its handler. The returned hook name can be passed to ExecuteMethod to
	/// wire the handler; for example, event Click gives SetClickHandler and OnClickHandler.
	/// </summary>
	public string AddEvent(string eventname, string delegatetype, string handlerparamtype, string handlerparamname, string srccode) {
		string res = AddCSHookMethod(eventname, delegatetype);
		AddCSEventHandler(eventname, handlerparamtype, handlerparamname, srccode);
		return res;
	}

	/// <summary>
	/// Compiles the collected source; false means CompilerErrors holds the messages. After a
	/// compile with an empty PathToAssembly, the path the compiler chose is kept, so later builds
	/// write to it.
	/// </summary>
	public bool CreateAssembly() {
		Assembly o = GetNewAssembly();
		return (o != null);
	}

	public object Execute(object srcobject, string assemblyname ) {
		return ExecuteMethod(srcobject, assemblyname, sDefaultMethodName);
	}

	/// <summary>
	/// Sets the language for this and later builds, appends the code as Run and compiles a fresh
	/// assembly straight away.
	/// </summary>
	public object Execute(object srcobject, string srccode, bool bVBCode) {
		IsVBCode = bVBCode;
		AddMethod(srccode, sDefaultMethodName);
		return ExecuteMethod(srcobject, sDefaultMethodName);
	}

	public object Execute(object srcobject, StringReader srcreader, bool bVBCode) {
		return Execute(srcobject, srcreader.ReadToEnd(), bVBCode);
	}

    
	/// <summary>
	/// Compiles on every call. Once built, the same source is compiled again as it is, unless new
	/// methods were added, which start a new source.
	/// </summary>
	public object ExecuteMethod(object srcobject, string sMethod) {
		Assembly o = GetNewAssembly();
		if (o == null)
            return null;
        return MethodInvoke(ref srcobject, ref o, sMethod);
	}


	/// <summary>
	/// Runs the method from an existing file and returns null if the file does not exist.
	/// </summary>
	public object ExecuteMethod(object srcobject, string assemblyname, string sMethod) {
		Assembly o = GetLoadedAssembly(assemblyname);
		if (o == null)
            return null;
        return MethodInvoke(ref srcobject, ref o, sMethod);
        
	}


	/// <summary>
	/// Returns the version recorded for the first reference whose simple name matches exactly. It
	/// returns null when the file is missing, the assembly lists no references, or no name matches.
	/// </summary>
	public System.Version GetReferenceVersion(string assemblyname, string referencename) {
		Assembly o = GetLoadedAssembly(assemblyname);
		if (o == null)
			return null;

		AssemblyName[] referenced = o.GetReferencedAssemblies();
		if (referenced == null || referenced.Length == 0)
			return null;

		for (int i = 0; i < referenced.Length; i++) {
			if (referenced[i].Name == referencename) {
				return referenced[i].Version;
			}
		}
		return null;
	}
}
}
