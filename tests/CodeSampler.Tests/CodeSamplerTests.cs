/*
 * Tests for CodeSampler, which compiles C# or VB source that calls the target object as chart1 and
 * runs it against an object passed in. Each test builds a sampler through the Sampler helper,
 * which sets ObjectType before any compile, then checks the effect on a StringBuilder or Probe.
 * The tests establish several behaviours: Execute returns the same target on success and null on a
 * compile error; errors land in CompilerErrors and are cleared by the next compile; a build saved
 * to PathToAssembly can be run again from that path by a new sampler.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using SysaVo.ChartFX.Internal.Sampler;
using Xunit;

public class Probe {
	public event EventHandler Poked;
	public string Log = "";
	/// <summary>
	/// Poke raises Poked with no null check, so it throws unless a handler was hooked first, as the
	/// event test does through ExecuteMethod.
	/// </summary>
	public void Poke() { Poked(this, EventArgs.Empty); }
}

public class CodeSamplerTests {
	/// <summary>
	/// ObjectType defaults to StringBuilder so that snippets can call Append on chart1.
	/// </summary>
	static CodeSampler Sampler(string type = "System.Text.StringBuilder") {
		var s = new CodeSampler();
		s.ObjectType = type;
		return s;
	}

	[Fact]
	public void CSharpSnippetRuns() {
		var sb = new StringBuilder();
		Assert.Same(sb, Sampler().Execute(sb, "chart1.Append(\"hi\");", false));
		Assert.Equal("hi", sb.ToString());
	}

	[Fact]
	public void VBSnippetRuns() {
		var sb = new StringBuilder();
		Sampler().Execute(sb, "chart1.Append(\"vb\" & 1)", true);
		Assert.Equal("vb1", sb.ToString());
	}

	[Fact]
	public void SavedAssemblyRunsFromItsPath() {
		var path = Path.Combine(Path.GetTempPath(), Guid.NewGuid() + ".dll");
		var s = Sampler();
		s.PathToAssembly = path;
		s.Execute(new StringBuilder(), new StringReader("chart1.Append(\"saved\");"), false);
		var sb = new StringBuilder();
		Assert.Same(sb, new CodeSampler().Execute(sb, path));
		Assert.Equal("saved", sb.ToString());
	}

	[Fact]
	public void AddEventHooksTheHandler() {
		var s = Sampler("Probe");
		s.IsVBCode = false;
		// The handler body casts sender to Probe, so the test assembly must be referenced for the
		// generated code to compile.
		s.AddReferencedAssembly(typeof(Probe).Assembly.Location);
		var hook = s.AddEvent("Poked", "EventHandler", "EventArgs", "e", "\t\t((Probe)sender).Log += \"poked\";");
		var p = new Probe();
		Assert.NotNull(s.ExecuteMethod(p, hook));
		p.Poke();
		Assert.Equal("poked", p.Log);
	}

	[Fact]
	public void ErrorSnippetFillsCompilerErrorsAndRunsNothing() {
		var s = Sampler();
		Assert.Null(s.Execute(new StringBuilder(), "chart1.NoSuchMethod();", false));
		Assert.Contains(s.CompilerErrors.Cast<string>(), e => e.Contains("NoSuchMethod"));
	}

	[Fact]
	public void SnippetWithPublicIsTakenAsAWholeMethod() {
		var s = Sampler();
		s.IsVBCode = false;
		s.AddMethod("public void Go(System.Text.StringBuilder b) { b.Append(\"go\"); }", "Go");
		var sb = new StringBuilder();
		s.ExecuteMethod(sb, "Go");
		Assert.Equal("go", sb.ToString());
	}

	[Fact]
	public void SecondExecuteOnOneSamplerRunsTheNewCode() {
		var s = Sampler();
		var sb = new StringBuilder();
		s.Execute(sb, "chart1.Append(\"a\");", false);
		s.Execute(sb, "chart1.Append(\"b\");", false);
		Assert.Equal("ab", sb.ToString());
	}

	[Fact]
	public void WarningDoesNotStopTheRun() {
		var sb = new StringBuilder();
		// The unused local only raises a compiler warning, so the snippet still runs and Append
		// takes effect.
		Assert.NotNull(Sampler().Execute(sb, "int unused; chart1.Append(\"w\");", false));
		Assert.Equal("w", sb.ToString());
	}

	[Fact]
	public void ExecuteMethodTwiceCompilesTheSameSource() {
		var s = Sampler();
		s.IsVBCode = false;
		s.AddMethod("chart1.Append(\"x\");", "Run");
		var sb = new StringBuilder();
		s.ExecuteMethod(sb, "Run");
		Assert.NotNull(s.ExecuteMethod(sb, "Run"));
		Assert.Equal("xx", sb.ToString());
	}

	[Fact]
	public void NextCompileClearsOldErrors() {
		var s = Sampler();
		s.Execute(new StringBuilder(), "chart1.NoSuchMethod();", false);
		Assert.NotNull(s.Execute(new StringBuilder(), "chart1.Append(1);", false));
		Assert.Empty(s.CompilerErrors);
	}
}
