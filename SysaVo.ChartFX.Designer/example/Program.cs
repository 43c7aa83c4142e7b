// Example designer host for the chart designer part: a design surface with a chart on it, the services a
// designer host gives (editor service, serialization provider), and each design-time job run once.
// With the argument "auto" every window the jobs open is answered after a moment, as a user would.
using System;
using System.CodeDom;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using Microsoft.CSharp;
using SysaVo.ChartFX;
using SysaVo.ChartFX.Designer;
using Surface = SysaVo.ChartFX.GalleryObj.Surface;

static class Program
{
	static IDesignerHost host;

	[STAThread]
	static void Main(string[] args)
	{
		if (args.Length > 0 && args[0] == "auto") Autopilot.Start();
		// Mono finds a designer only when the attribute names IDesigner by its assembly-qualified name.
		TypeDescriptor.AddAttributes(typeof(Chart), new DesignerAttribute(typeof(ClientDesigner).AssemblyQualifiedName, typeof(IDesigner).AssemblyQualifiedName));
		DesignSurface surface = new DesignSurface(typeof(Form));
		host = (IDesignerHost)surface.GetService(typeof(IDesignerHost));
		host.AddService(typeof(IWindowsFormsEditorService), new EditorService());
		IComponentChangeService changes = (IComponentChangeService)host.GetService(typeof(IComponentChangeService));
		changes.ComponentChanged += delegate(object s, ComponentChangedEventArgs e) { Console.WriteLine("  changed " + ((IComponent)e.Component).Site.Name); };

		Chart chart = (Chart)host.CreateComponent(typeof(Chart), "chart1");
		chart.Bounds = new Rectangle(10, 10, 360, 240);
		((Control)host.RootComponent).Controls.Add(chart);
		Form window = new Form();
		window.Text = "Designer host";
		window.ClientSize = new Size(420, 300);
		Control view = (Control)surface.View;
		view.Dock = DockStyle.Fill;
		window.Controls.Add(view);
		window.Show();

		ClientDesigner designer = (ClientDesigner)host.GetDesigner(chart);
		Run("verbs", delegate
		{
			foreach (DesignerVerb verb in designer.Verbs)
			{
				Console.WriteLine("  verb " + verb.Text);
				verb.Invoke();
			}
		});
		Run("ForceWizard", delegate { designer.ForceWizard(true); });
#pragma warning disable 618
		Run("OnSetComponentDefaults", delegate { designer.OnSetComponentDefaults(); });
#pragma warning restore 618

		Look look = new Look();
		look.Palette = "Mesa.Mesa";
		look.HtmlTag = "Image";
		Run("flags editor", delegate { Edit(chart, "PersonalizedFlags"); });
		Run("format editor", delegate { Edit(look, "HtmlTag"); });
		Run("palette editor", delegate { Edit(look, "Palette"); });
		Run("border editor", delegate { Edit(chart, "BorderObject"); });
		Run("back editor", delegate { Edit(chart, "BackObject"); });
		Run("collection editor", delegate
		{
			PropertyDescriptor pd = TypeDescriptor.GetProperties(chart)["Series"];
			new CfxCollectionEditor(pd.PropertyType).EditValue(new EditContext(chart, pd), host, pd.GetValue(chart));
		});

		// The chart library marks its gallery objects with these attributes; the stand-in does not, so they are added here.
		chart.Gallery = Gallery.Surface;
		Surface gallery = (Surface)chart.GalleryObj;
		gallery.ShowBorders = true;
		TypeDescriptor.AddAttributes(gallery.GetType(),
			new DesignerSerializerAttribute(typeof(GalleryObjSerializer), typeof(CodeDomSerializer)),
			new TypeConverterAttribute(typeof(InstanceDescriptorConverter)));
		Run("instance-descriptor converter", delegate
		{
			InstanceDescriptor d = (InstanceDescriptor)TypeDescriptor.GetConverter(gallery).ConvertTo(gallery, typeof(InstanceDescriptor));
			Console.WriteLine("  " + d.MemberInfo.DeclaringType + " " + d.MemberInfo.Name + ", complete " + d.IsComplete);
		});
		Run("serializer", delegate
		{
			DesignerSerializationManager session = new DesignerSerializationManager(host);
			using (session.CreateSession())
			{
				IDesignerSerializationManager manager = session;
				// The CodeDom serializers' own provider (object, members, primitives), which a CodeDom designer
				// loader adds to its manager; this host has no loader, and Mono's manager does not find it alone.
				Type provider = typeof(CodeDomSerializer).Assembly.GetType("System.ComponentModel.Design.Serialization.CodeDomSerializationProvider");
				manager.AddSerializationProvider((IDesignerSerializationProvider)Activator.CreateInstance(provider, true));
				// The gallery object is reached as this.chart1.GalleryObj; the context gives it that expression.
				manager.Context.Push(new RootContext(new CodePropertyReferenceExpression(new CodeFieldReferenceExpression(new CodeThisReferenceExpression(), "chart1"), "GalleryObj"), gallery));
				CodeDomSerializer serializer = (CodeDomSerializer)manager.GetSerializer(gallery.GetType(), typeof(CodeDomSerializer));
				Console.WriteLine("  " + serializer.GetType().Name);
				CodeStatementCollection code = (CodeStatementCollection)serializer.Serialize(manager, gallery);
				StringWriter text = new StringWriter();
				foreach (CodeStatement statement in code)
				{
					new CSharpCodeProvider().GenerateCodeFromStatement(statement, text, new CodeGeneratorOptions());
				}
				Console.WriteLine("  " + text.ToString().TrimEnd().Replace("\n", "\n  "));

				// Read back into the form: the statements set the gallery object's property again.
				gallery.ShowBorders = false;
				manager.Context.Push(new RootContext(new CodeThisReferenceExpression(), host.RootComponent));
				serializer.Deserialize(manager, code);
				foreach (object error in session.Errors) Console.WriteLine("  error: " + ((Exception)error).Message);
				Console.WriteLine("  read back: ShowBorders = " + gallery.ShowBorders);
			}
		});
		window.Close();
	}

	static void Run(string job, MethodInvoker run)
	{
		Console.WriteLine(job);
		try
		{
			run();
		}
		catch (Exception e)
		{
			Console.WriteLine("  FAILED: " + e.GetType() + ": " + e.Message);
			foreach (string frame in e.StackTrace.Split('\n'))
			{
				if (frame.Contains("SysaVo")) { Console.WriteLine("  " + frame.Trim()); break; }
			}
		}
	}

	// What a property grid does when the user opens a property's drop-down.
	static void Edit(object instance, string property)
	{
		PropertyDescriptor pd = TypeDescriptor.GetProperties(instance)[property];
		object value = new ExternalEditor().EditValue(new EditContext(instance, pd), host, pd.GetValue(instance));
		pd.SetValue(instance, value);
		Console.WriteLine("  " + property + " = " + (value ?? "(null)"));
	}

	// The chart stand-in has neither property; the editor picks its list by the property's name.
	sealed class Look
	{
		public string Palette { get; set; }
		public string HtmlTag { get; set; }
	}

	sealed class EditContext : ITypeDescriptorContext
	{
		public EditContext(object instance, PropertyDescriptor property)
		{
			Instance = instance;
			PropertyDescriptor = property;
		}
		public object Instance { get; private set; }
		public PropertyDescriptor PropertyDescriptor { get; private set; }
		public IContainer Container { get { return host.Container; } }
		public object GetService(Type type) { return host.GetService(type); }
		public bool OnComponentChanging() { return true; }
		public void OnComponentChanged() { }
	}

	// Shows a drop-down in a small window until the editor closes it or the user does.
	sealed class EditorService : IWindowsFormsEditorService
	{
		Form dropDown;

		public void DropDownControl(Control control)
		{
			dropDown = new Form();
			dropDown.Text = "Drop-down";
			dropDown.FormBorderStyle = FormBorderStyle.FixedToolWindow;
			dropDown.ClientSize = new Size(240, control.Height);
			control.Dock = DockStyle.Fill;
			dropDown.Controls.Add(control);
			dropDown.ShowDialog();
			dropDown.Controls.Remove(control);
			dropDown.Dispose();
			dropDown = null;
		}

		public void CloseDropDown()
		{
			if (dropDown != null) dropDown.Close();
		}

		public DialogResult ShowDialog(Form dialog)
		{
			return dialog.ShowDialog();
		}
	}

	// Answers the top modal window every 1.5 s: in a list it picks the last row (or ticks/unticks the last
	// box) and closes the window; a dialog with an OK button gets OK; any other window is closed.
	static class Autopilot
	{
		public static void Start()
		{
			Timer timer = new Timer();
			timer.Interval = 1500;
			timer.Tick += Answer;
			timer.Start();
		}

		static void Answer(object sender, EventArgs e)
		{
			Form top = Application.OpenForms[Application.OpenForms.Count - 1];
			if (!top.Modal) return;
			if (top.AcceptButton != null)
			{
				top.AcceptButton.PerformClick();
				return;
			}
			ListBox list = FindList(top);
			if (list is CheckedListBox)
			{
				CheckedListBox boxes = (CheckedListBox)list;
				boxes.SetItemChecked(boxes.Items.Count - 1, !boxes.GetItemChecked(boxes.Items.Count - 1));
			}
			else if (list != null)
			{
				list.SelectedIndex = list.Items.Count - 1;
			}
			top.Close();
		}

		static ListBox FindList(Control parent)
		{
			foreach (Control c in parent.Controls)
			{
				ListBox found = c as ListBox ?? FindList(c);
				if (found != null) return found;
			}
			return null;
		}
	}
}
