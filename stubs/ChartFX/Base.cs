// Stand-in for the chart library's design-time base types (SysaVo.ChartFX.Base) that the designer part 001 calls.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace SysaVo.ChartFX.Base
{
	public enum DesignVerb
	{
		Wizard,
		SampleCenter,
		SwitchFrameworkVersion
	}

	// No property is named by the designer part.
	public enum DesignProperty
	{
	}

	public interface IExternalDesigner
	{
		object OnVerb(DesignVerb verb, object arg1, object arg2, bool arg3);
		object GetProperty(DesignProperty property, object arg1);
		void SetProperty(DesignProperty property, object arg1, object arg2);
	}

	public interface IExternalEditor
	{
		void Init(object context, object editorService, object value);
		object GetCurrentValue(object context, object value);
	}

	public static class ChartInfo
	{
		// Key under HKEY_LOCAL_MACHINE holding the install folder (PathName) and the ShowWizard setting.
		public static readonly string RegistryPath = @"Software\SysaVo, Inc.\ChartFX for .NET\" + typeof(ChartInfo).Assembly.GetName().Version.ToString(2);
	}

	public static class DesignUtilities
	{
		// Creates the design-time object of that name (a class of this namespace), or null if there is none.
		public static object CreateInstance(string name)
		{
			Type type = typeof(DesignUtilities).Assembly.GetType(typeof(DesignUtilities).Namespace + "." + name);
			return type == null ? null : Activator.CreateInstance(type, true);
		}

		// The library version, runtime, system and component type as a query string.
		public static string Environment(IComponent component)
		{
			return "ver=" + typeof(DesignUtilities).Assembly.GetName().Version
				+ "&clr=" + System.Environment.Version
				+ "&os=" + Uri.EscapeDataString(System.Environment.OSVersion.ToString())
				+ "&type=" + (component == null ? "" : Uri.EscapeDataString(component.GetType().FullName));
		}

		// Nothing is opened or fetched here: the request is printed on standard output.
		public static void GotoUrl(string url)
		{
			Console.WriteLine("GotoUrl " + url);
		}

		// Whether a new chart gets the wizard: true unless the ShowWizard value of the library key is "0".
		public static bool ShowWizard()
		{
			using (Microsoft.Win32.RegistryKey key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(ChartInfo.RegistryPath))
			{
				return key == null || !"0".Equals(key.GetValue("ShowWizard"));
			}
		}

		// Calls the method of the named interface on target when target implements it; otherwise returns null.
		public static object CallMethod(object target, string interfaceName, string method, object[] args)
		{
			Type iface = target == null ? null : target.GetType().GetInterface(interfaceName);
			if (iface == null) return null;
			return iface.GetMethod(method).Invoke(target, args);
		}
	}

	// The design-time object that DesignUtilities.CreateInstance("ChartDesigner") gives; the designer calls it by reflection.
	internal sealed class ChartDesigner
	{
		public object IExternalDesigner_OnVerb(int verb, object arg1, object arg2, bool arg3)
		{
			switch ((DesignVerb)verb)
			{
				case DesignVerb.Wizard:
					return RunWizard((IComponent)arg1, arg3);
				case DesignVerb.SampleCenter:
					ShowSampleCenter();
					return null;
			}
			throw new NotSupportedException("Design verb " + (DesignVerb)verb + " is not available.");
		}

		public object IExternalDesigner_GetProperty(int property, object arg1)
		{
			throw new ArgumentOutOfRangeException("property");
		}

		public void IExternalDesigner_SetProperty(int property, object arg1, object arg2)
		{
			throw new ArgumentOutOfRangeException("property");
		}

		// The wizard: the chart's properties on one page, OK or Cancel. Returns whether OK was pressed.
		private static bool RunWizard(IComponent component, bool newChart)
		{
			using (Form form = new Form())
			{
				form.Text = newChart ? "Chart Wizard - new chart" : "Chart Wizard";
				form.Size = new Size(420, 480);
				PropertyGrid grid = new PropertyGrid();
				grid.Dock = DockStyle.Fill;
				grid.SelectedObject = component;
				Button ok = new Button();
				ok.Text = "OK";
				ok.DialogResult = DialogResult.OK;
				Button cancel = new Button();
				cancel.Text = "Cancel";
				cancel.DialogResult = DialogResult.Cancel;
				FlowLayoutPanel buttons = new FlowLayoutPanel();
				buttons.Dock = DockStyle.Bottom;
				buttons.FlowDirection = FlowDirection.RightToLeft;
				buttons.Height = 34;
				buttons.Controls.Add(cancel);
				buttons.Controls.Add(ok);
				form.Controls.Add(grid);
				form.Controls.Add(buttons);
				form.AcceptButton = ok;
				form.CancelButton = cancel;
				return form.ShowDialog() == DialogResult.OK;
			}
		}

		// The samples: one chart with sample data, shown in the gallery picked from the list.
		private static void ShowSampleCenter()
		{
			using (Form form = new Form())
			{
				form.Text = "Sample Center";
				form.Size = new Size(560, 380);
				Chart sample = new Chart();
				sample.Dock = DockStyle.Fill;
				for (int s = 0; s < 3; s++)
				{
					for (int i = 0; i < 12; i++) sample.Value[s, i] = 50 + 40 * Math.Sin((i + 4 * s) / 2.0);
				}
				ListBox list = new ListBox();
				list.Dock = DockStyle.Left;
				foreach (Gallery g in Enum.GetValues(typeof(Gallery))) list.Items.Add(g);
				list.SelectedIndexChanged += delegate { sample.Gallery = (Gallery)list.SelectedItem; };
				list.SelectedIndex = 0;
				form.Controls.Add(sample);
				form.Controls.Add(list);
				form.ShowDialog();
			}
		}
	}

	// A drop-down list; a click or Enter on it closes the drop-down.
	public class ListEditorBase : Control
	{
		protected ListBox ctlBox;
		protected int currPos;
		private IWindowsFormsEditorService m_editorService;

		public ListEditorBase(bool sorted)
		{
			ctlBox = new ListBox();
			ctlBox.Parent = this;
			ctlBox.Dock = DockStyle.Fill;
			ctlBox.IntegralHeight = false;
			ctlBox.BorderStyle = BorderStyle.None;
			ctlBox.Sorted = sorted;
			ctlBox.Click += delegate { CloseDropDown(); };
			ctlBox.KeyDown += delegate(object sender, KeyEventArgs e) { if (e.KeyCode == Keys.Enter) CloseDropDown(); };
		}

		protected void DoInit(object context, object editorService, object value)
		{
			m_editorService = (IWindowsFormsEditorService)editorService;
		}

		private void CloseDropDown()
		{
			if (m_editorService != null) m_editorService.CloseDropDown();
		}
	}

	// Border classes (SysaVo.ChartFX.Borders.*Border) for the chart's BorderObject.
	public sealed class BorderEditor : ListEditorBase, IExternalEditor
	{
		public BorderEditor()
			: base(false)
		{
		}

		void IExternalEditor.Init(object context, object editorService, object value)
		{
			currPos = BorderClasses.Fill(ctlBox, "Border", value);
			DoInit(context, editorService, value);
		}

		object IExternalEditor.GetCurrentValue(object context, object value)
		{
			return BorderClasses.Picked(ctlBox, currPos);
		}
	}

	// Background classes (SysaVo.ChartFX.Borders.*Background) for the chart's BackObject.
	public sealed class BackEditor : ListEditorBase, IExternalEditor
	{
		public BackEditor()
			: base(false)
		{
		}

		void IExternalEditor.Init(object context, object editorService, object value)
		{
			currPos = BorderClasses.Fill(ctlBox, "Background", value);
			DoInit(context, editorService, value);
		}

		object IExternalEditor.GetCurrentValue(object context, object value)
		{
			return BorderClasses.Picked(ctlBox, currPos);
		}
	}

	internal static class BorderClasses
	{
		private const string Namespace = "SysaVo.ChartFX.Borders";

		// Lists the class names of the namespace that end in suffix and selects the class of value; returns its row or -1.
		internal static int Fill(ListBox box, string suffix, object value)
		{
			int pos = -1;
			foreach (Type type in typeof(BorderClasses).Assembly.GetExportedTypes())
			{
				if (type.IsClass && type.Namespace == Namespace && type.Name.EndsWith(suffix))
				{
					int row = box.Items.Add(type.Name);
					if (value != null && value.GetType() == type) pos = row;
				}
			}
			box.SelectedIndex = pos;
			return pos;
		}

		// null keeps the current object; another row gives "assembly,type" for the caller to create.
		internal static object Picked(ListBox box, int pos)
		{
			if (box.SelectedIndex < 0 || box.SelectedIndex == pos) return null;
			return typeof(BorderClasses).Assembly.GetName().Name + "," + Namespace + "." + box.SelectedItem;
		}
	}
}
