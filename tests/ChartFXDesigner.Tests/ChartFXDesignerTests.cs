using System;
using System.CodeDom;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using System.Drawing.Design;
using System.IO;
using System.Reflection;
using System.Runtime.Serialization;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using SysaVo.ChartFX;
using SysaVo.ChartFX.Designer;
using Xunit;

public class ChartFXDesignerTests
{
	// ---- designer: a chart on a design surface, modal windows answered by a timer ----

	static int changing, changed;

	static ClientDesigner NewDesigner()
	{
		// Registers ClientDesigner as Chart's designer at run time, so that GetDesigner on the
		// created chart returns one and the cast below succeeds.
		TypeDescriptor.AddAttributes(typeof(Chart), new DesignerAttribute(typeof(ClientDesigner).AssemblyQualifiedName, typeof(IDesigner).AssemblyQualifiedName));
		IDesignerHost host = (IDesignerHost)new DesignSurface(typeof(Form)).GetService(typeof(IDesignerHost));
		IComponentChangeService changes = (IComponentChangeService)host.GetService(typeof(IComponentChangeService));
		// Every new host gets its own handlers, so the counters reset here count only this
		// designer's changes.
		changing = changed = 0;
		changes.ComponentChanging += delegate { changing++; };
		changes.ComponentChanged += delegate { changed++; };
		return (ClientDesigner)host.GetDesigner(host.CreateComponent(typeof(Chart)));
	}

	// Runs the job and closes the modal window it opens with the given result; returns that window's title.
	static string Answer(DialogResult result, Action job)
	{
		string title = null;
		// A WinForms timer ticks on the UI thread; ShowDialog runs its own message loop, so Tick
		// still fires while job is blocked inside the modal window.
		Timer timer = new Timer();
		timer.Interval = 100;
		timer.Tick += delegate
		{
			foreach (Form f in Application.OpenForms)
			{
				// Setting DialogResult closes the modal window; the timer stops after the first
				// one, so only one window is answered, and title stays null if job opens none.
				if (f.Modal) { title = f.Text; f.DialogResult = result; timer.Stop(); break; }
			}
		};
		timer.Start();
		job();
		timer.Dispose();
		return title;
	}

	static DesignerVerb Verb(ClientDesigner designer, string text)
	{
		// Returns null when no verb has that text, so the caller's Invoke would then throw.
		foreach (DesignerVerb verb in designer.Verbs) if (verb.Text == text) return verb;
		return null;
	}

	[Fact]
	public void VerbsRunWizardSampleCenterAndCheckForUpdates()
	{
		ClientDesigner designer = NewDesigner();
		Assert.Equal("Chart Wizard", Answer(DialogResult.OK, delegate { Verb(designer, "Wizard").Invoke(); }));
		// Pressing OK in the wizard yields exactly one ComponentChanged.
		Assert.Equal(1, changed);
		Assert.Equal("Sample Center", Answer(DialogResult.Cancel, delegate { Verb(designer, "Sample Center").Invoke(); }));
		TextWriter stdout = Console.Out;
		StringWriter output = new StringWriter();
		// The update check writes its address to standard output; it is captured here and restored
		// in finally, so a throwing verb cannot leave Console redirected.
		Console.SetOut(output);
		try { Verb(designer, "Check for Updates").Invoke(); }
		finally { Console.SetOut(stdout); }
		Assert.Contains("/CheckForUpdates/?ver=", output.ToString());
		Assert.Contains("type=SysaVo.ChartFX.Chart", output.ToString());
	}

	[Fact]
	public void ForceWizardRunsTheNewChartWizardAndCancelRaisesNoChange()
	{
		ClientDesigner designer = NewDesigner();
		Assert.Equal("Chart Wizard - new chart", Answer(DialogResult.Cancel, delegate { designer.ForceWizard(true); }));
		// Cancel still raises ComponentChanging but never the matching ComponentChanged.
		Assert.Equal(1, changing);
		Assert.Equal(0, changed);
		// The caller's choice is not kept: the verb runs the plain wizard again.
		Assert.Equal("Chart Wizard", Answer(DialogResult.Cancel, delegate { Verb(designer, "Wizard").Invoke(); }));
	}

	[Fact]
	public void SetComponentDefaultsRunsTheWizardOnANewChart()
	{
		ClientDesigner designer = NewDesigner();
#pragma warning disable 618
		// OnSetComponentDefaults is obsolete; warning 618 is silenced only around this call.
		Assert.Equal("Chart Wizard - new chart", Answer(DialogResult.OK, delegate { designer.OnSetComponentDefaults(); }));
#pragma warning restore 618
		Assert.Equal(1, changed);
	}

	// ---- property editors: a grid row whose drop-down (or dialog) the "user" works on ----

	sealed class Row : ITypeDescriptorContext, IWindowsFormsEditorService
	{
		readonly Action<Control> user;
		public Row(object instance, string property, Action<Control> user)
		{
			Instance = instance;
			// The descriptor is looked up by name, and Edit passes its current value on the
			// instance as the editor's starting value.
			PropertyDescriptor = TypeDescriptor.GetProperties(instance)[property];
			this.user = user;
		}
		public object Instance { get; private set; }
		public PropertyDescriptor PropertyDescriptor { get; private set; }
		public IContainer Container { get { return null; } }
		/// <summary>
		/// Only the editor service is offered; any other service the editor asks for is null.
		/// </summary>
		public object GetService(Type type) { return type == typeof(IWindowsFormsEditorService) ? this : null; }
		public bool OnComponentChanging() { return true; }
		public void OnComponentChanged() { }
		public void DropDownControl(Control control) { user(control); }
		public void CloseDropDown() { }
		/// <summary>
		/// The dialog is handed to the user delegate and reported as OK whatever the delegate did.
		/// </summary>
		public DialogResult ShowDialog(Form dialog) { user(dialog); return DialogResult.OK; }
		public object Edit(UITypeEditor editor) { return editor.EditValue(this, this, PropertyDescriptor.GetValue(Instance)); }
	}

	static Action<Control> Pick(string row)
	{
		// Expects the drop-down's first child to be a ListBox; a missing row gives index -1, which
		// clears the selection.
		return delegate(Control c) { ListBox list = (ListBox)c.Controls[0]; list.SelectedIndex = list.Items.IndexOf(row); };
	}

	static Action<Control> Tick(string row)
	{
		return delegate(Control c)
		{
			CheckedListBox list = (CheckedListBox)c.Controls[0];
			// Toggles every item whose text matches, so ticking an already ticked flag unticks it.
			for (int i = 0; i < list.Items.Count; i++) if (list.Items[i].ToString() == row) list.SetItemChecked(i, !list.GetItemChecked(i));
		};
	}

	[Flags]
	public enum Sides { None = 0, Left = 1, Right = 2, Top = 4, Bottom = 8 }

	// The flags editor finds this attribute by its name.
	sealed class FlagEditorGroupAttribute : Attribute
	{
		public FlagEditorGroupAttribute(int groupFlags) { GroupFlags = groupFlags; }
		public int GroupFlags { get; private set; }
	}

	public class Look
	{
		public Sides Sides { get; set; }
		[FlagEditorGroup(4)]
		public Sides Grouped { get; set; }
		public string HtmlTag { get; set; }
		public string Palette { get; set; }
		public object BackObject { get; set; }
	}

	[Fact]
	public void FlagsEditorOrsTheTickedFlags()
	{
		Look look = new Look { Sides = Sides.Left };
		// Left (1) is already set, so ticking Top (4) should give Left | Top, value 5.
		Assert.Equal(Sides.Left | Sides.Top, new Row(look, "Sides", Tick("Top")).Edit(new ExternalEditor()));
	}

	[Fact]
	public void FlagsEditorGroupKeepsOneFlagPerRun()
	{
		// Group bit 4 makes runs {Left, Right} and {Top, Bottom}: ticking Right clears Left, ticking Bottom clears Top.
		Look look = new Look { Grouped = Sides.Left | Sides.Top };
		Assert.Equal(Sides.Right | Sides.Top, new Row(look, "Grouped", Tick("Right")).Edit(new ExternalEditor()));
		Assert.Equal(Sides.Left | Sides.Bottom, new Row(look, "Grouped", Tick("Bottom")).Edit(new ExternalEditor()));
	}

	[Fact]
	public void FormatEditorMatchesCaseInsensitivelyAndReturnsTheRow()
	{
		Look look = new Look { HtmlTag = "svg" };
		// Nothing is picked, so the editor returns the row matching "svg" ignoring case, spelled
		// as the row spells it.
		Assert.Equal("SVG", new Row(look, "HtmlTag", delegate { }).Edit(new ExternalEditor()));
		Assert.Equal("Flash", new Row(look, "HtmlTag", Pick("Flash")).Edit(new ExternalEditor()));
	}

	[Fact]
	public void PaletteEditorKeepsAnUnknownValueUnlessAnotherRowIsPicked()
	{
		Look look = new Look { Palette = "Mine.Own" };
		// With no pick the unknown palette comes back unchanged instead of being replaced by a
		// list row.
		Assert.Equal("Mine.Own", new Row(look, "Palette", delegate { }).Edit(new ExternalEditor()));
		Assert.Equal("Mesa.Mesa", new Row(look, "Palette", Pick("Mesa.Mesa")).Edit(new ExternalEditor()));
	}

	[Fact]
	public void BackEditorCreatesThePickedClass()
	{
		Look look = new Look();
		// With no pick the editor returns null for an unset property.
		Assert.Null(new Row(look, "BackObject", delegate { }).Edit(new ExternalEditor()));
		Assert.IsType<SysaVo.ChartFX.Borders.GradientBackground>(new Row(look, "BackObject", Pick("GradientBackground")).Edit(new ExternalEditor()));
	}

	// ---- collection editor ----

	[Fact]
	public void CollectionEditorReplacesTheItemsThroughClearAndAdd()
	{
		// Mono's CollectionEditor(Type) calls CreateCollectionItemType() before CfxCollectionEditor has stored
		// m_type, so there the field is set first and the constructor then runs on that object.
		CfxCollectionEditor editor = (CfxCollectionEditor)FormatterServices.GetUninitializedObject(typeof(CfxCollectionEditor));
		typeof(CfxCollectionEditor).GetField("m_type", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(editor, typeof(List<object>));
		typeof(CfxCollectionEditor).GetConstructor(new[] { typeof(Type) }).Invoke(editor, new object[] { typeof(List<object>) });

		// items is the very list the editor edits; the final assert checks that same object, so
		// its contents must be rewritten in place.
		object kept = new object(), added = null;
		List<object> items = new List<object> { "dropped", kept };
		Look owner = new Look { BackObject = items };
		new Row(owner, "BackObject", delegate(Control form)
		{
			// The user adds a new item, removes the first one and presses OK.
			Type f = form.GetType();
			// Calls the form's non-public CreateInstance as its Add button would, for a plain
			// object item.
			added = f.GetMethod("CreateInstance", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(form, new object[] { typeof(object) });
			// Setting the non-public Items stands for the user's final list before OK: "dropped"
			// is gone and the new item follows kept.
			f.GetProperty("Items", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(form, new object[] { kept, added }, null);
		}).Edit(editor);
		Assert.Equal(new object[] { kept, added }, items);
	}

	// ---- serializer and instance-descriptor converter ----

	[TypeConverter(typeof(InstanceDescriptorConverter))]
	public class GalleryPart
	{
		public bool ShowBorders { get; set; }
	}

	[Fact]
	public void ConverterDescribesTheParameterlessConstructorAsIncomplete()
	{
		InstanceDescriptor d = (InstanceDescriptor)TypeDescriptor.GetConverter(typeof(GalleryPart)).ConvertTo(new GalleryPart(), typeof(InstanceDescriptor));
		Assert.Equal(typeof(GalleryPart).GetConstructor(Type.EmptyTypes), d.MemberInfo);
		// IsComplete false means the parameterless constructor alone does not rebuild the object,
		// so property assignments must follow it.
		Assert.False(d.IsComplete);
	}

	[Fact]
	public void SerializerCastsEachAssignmentTargetToTheValuesType()
	{
		IDesignerHost host = (IDesignerHost)new DesignSurface(typeof(Form)).GetService(typeof(IDesignerHost));
		DesignerSerializationManager session = new DesignerSerializationManager(host);
		using (session.CreateSession())
		{
			IDesignerSerializationManager manager = session;
			// CodeDomSerializationProvider is not public, so it is found by name and created with
			// nonPublic true; without it the manager finds no serializers for the property values.
			Type provider = typeof(CodeDomSerializer).Assembly.GetType("System.ComponentModel.Design.Serialization.CodeDomSerializationProvider");
			manager.AddSerializationProvider((IDesignerSerializationProvider)Activator.CreateInstance(provider, true));
			GalleryPart part = new GalleryPart { ShowBorders = true };
			// The RootContext tells serializers that part is reached through the variable
			// "gallery".
			manager.Context.Push(new RootContext(new CodeVariableReferenceExpression("gallery"), part));

			CodeStatementCollection code = (CodeStatementCollection)new GalleryObjSerializer().Serialize(manager, part);

			CodeAssignStatement assign = (CodeAssignStatement)code[0];
			// The first statement should set a property on (GalleryPart)gallery, a cast wrapped
			// around the root variable.
			CodeCastExpression target = (CodeCastExpression)((CodePropertyReferenceExpression)assign.Left).TargetObject;
			Assert.Equal(typeof(GalleryPart).FullName, target.TargetType.BaseType);
			Assert.Equal("gallery", ((CodeVariableReferenceExpression)target.Expression).VariableName);
		}
	}
}
