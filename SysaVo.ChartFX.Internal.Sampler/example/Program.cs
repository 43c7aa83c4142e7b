// Example of the code sampler: runs a C# and a VB snippet on an object, saves an assembly and runs it
// again from the file, hooks an event, and shows the compiler's errors for a faulty snippet.
using System;
using System.IO;
using SysaVo.ChartFX.Internal.Sampler;

public class Note {
	public string Text = "";
	public event EventHandler Changed;
	public void Change(string s) { Text += s; if (Changed != null) Changed(this, EventArgs.Empty); }
}

static class Program {
	static CodeSampler Sampler() {
		CodeSampler s = new CodeSampler();
		s.ObjectName = "note";
		s.ObjectType = "Note";
		s.AddReferencedAssembly(typeof(Note).Assembly.Location);
		return s;
	}

	static void Main() {
		Note note = new Note();
		Sampler().Execute(note, "note.Text += \"C# ran; \";", false);
		Sampler().Execute(note, "note.Text &= \"VB ran\"", true);
		Console.WriteLine("snippets: " + note.Text);

		string path = Path.Combine(Path.GetTempPath(), "SamplerExample.Saved.dll");
		CodeSampler saver = Sampler();
		saver.PathToAssembly = path;
		saver.Execute(new Note(), "note.Text += \"run from the saved file\";", false);
		Note other = new Note();
		new CodeSampler().Execute(other, path);
		Console.WriteLine(path + ": " + other.Text);

		CodeSampler events = Sampler();
		events.IsVBCode = false;
		string hook = events.AddEvent("Changed", "EventHandler", "EventArgs", "e",
			"\t\tConsole.WriteLine(\"event handler: Text is now \" + ((Note)sender).Text);");
		events.ExecuteMethod(note, hook);
		note.Change("!");

		CodeSampler faulty = Sampler();
		Console.WriteLine("faulty snippet ran: " + (faulty.Execute(note, "note.Missing();", false) != null));
		foreach (string e in faulty.CompilerErrors)
			Console.WriteLine("compiler error: " + e);
	}
}
