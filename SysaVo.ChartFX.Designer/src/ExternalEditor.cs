/*
 * Supplies a drop-down property editor for chart properties plus shared designer helpers.
 * ExternalEditor picks an editing control by the property's type or name and initializes it
 * through IExternalEditor. It shows the control in the property grid's drop-down, then reads the
 * edited value back before disposing it. DesignerHelper holds Win32 window imports, list box
 * setup, attribute lookup, and registry reads of the install path and wizard setting. The wizard
 * setting is cached in static fields.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Reflection;
using System.Runtime.InteropServices;
using System.IO;

using SysaVo.ChartFX.Base;

namespace SysaVo.ChartFX.Designer
{
	public sealed class ExternalEditor : UITypeEditor
	{
		private IWindowsFormsEditorService m_EditorService = null;

		private IExternalEditor AsExternalEditor(object editor)
		{
			return editor as IExternalEditor;
		}

		public override object EditValue(ITypeDescriptorContext context, IServiceProvider provider, object value)
		{
			// Without a context instance or a provider, or when the editor service is unavailable,
			// the value comes back unchanged.
			if (context != null && context.Instance != null
				&& provider != null)
			{
				m_EditorService = (IWindowsFormsEditorService)provider.GetService(typeof(IWindowsFormsEditorService));
				if (m_EditorService != null)
				{
					string typeName;
					PropertyDescriptor pDesc = context.PropertyDescriptor;
					Type pType = pDesc.PropertyType;
					Control pEditor = null;
					typeName = pDesc.Name;
					// Any enum property gets the flags list; otherwise the property name picks the
					// control, and an unlisted name falls back to the base editor.
					if (pType.IsEnum)
					{
						pEditor = new FlagsEditorControl();
					}
					else switch (typeName)
					{
						case "BorderObject":
							pEditor = new BorderEditor();
							 break;
						case "BackObject":
							 pEditor = new BackEditor();
							 break;
						case "Palette":
							 pEditor = new ThemeEditorControl();
							 break;
						case "HtmlTag":
							 pEditor = new FormatEditorControl();
							 break;
					}

					if (pEditor == null) return base.EditValue(context, provider, value);

					IExternalEditor pExtEditor = AsExternalEditor(pEditor);

					// A control without IExternalEditor is disposed before the fallback, since it
					// would otherwise never be shown or released.
					if (pExtEditor == null)
					{
						pEditor.Dispose();
						return base.EditValue(context, provider, value);
					}

					pExtEditor.Init(context, m_EditorService, value);
					pEditor.Height = 80;
					pEditor.Visible = true;
					object varOut;
					// DropDownControl returns once the drop-down closes, so the value is read
					// after the user finishes; the finally disposes the control even if reading
					// throws.
					try
					{
						m_EditorService.DropDownControl(pEditor);
						varOut = pExtEditor.GetCurrentValue(context, value);
					}
					finally
					{
						pEditor.Dispose();
					}

					// For these two properties, null from the control means keep the old object.
					// Otherwise it returns a string such as "Asm,Ns.Type", and a new Ns.Type from
					// assembly Asm is created in the current domain. Parts after the second are
					// ignored, and a string without a comma throws.
					if (typeName == "BorderObject" || typeName == "BackObject")
					{
						if (varOut == null)
						{
							varOut = value;
						}
						else
						{
							string s = (string)varOut;
							string[] splits = s.Split(',');
							varOut = System.AppDomain.CurrentDomain.CreateInstanceAndUnwrap(splits[0], splits[1]);
						}
					}
					value = varOut;
				}
			}
			return value;
		}

		/// <summary>
		/// Reports the drop-down style under the same context check that EditValue applies.
		/// </summary>
		public override UITypeEditorEditStyle GetEditStyle(ITypeDescriptorContext context)
		{
			if (context != null && context.Instance != null)
			{
				return UITypeEditorEditStyle.DropDown;
			}
			return base.GetEditStyle(context);
		}
	}

	/// <summary>
	/// Entry for FlagsEditorControl's list: text is the enum member name shown, and index is its
	/// position in Enum.GetValues, used to map checks back to values.
	/// </summary>
	internal sealed class FlagItem
	{
		internal string text;
		internal int index;
		public FlagItem(string s, int n)
		{
			text = s;
			index = n;
		}
		public override string ToString()
		{
			return text;
		}
	}

	/// <summary>
	/// HasGroup marks a property carrying a group attribute; Updating makes OnItemCheck ignore the
	/// ItemCheck events its own SetItemChecked calls raise.
	/// </summary>
	[Flags]
	internal enum EditState
	{
		HasGroup = 1,
		Updating = 2
	}

	[StructLayout(LayoutKind.Sequential)]
	internal struct DesignerHelper
	{
		[DllImport("user32.dll", EntryPoint = "SetForegroundWindow")]
		internal static extern bool SetForegroundWindow(IntPtr hWnd);

		[DllImport("user32.dll", EntryPoint = "IsIconic")]
		internal static extern bool IsIconic(IntPtr hWnd);

		[DllImport("user32.dll", EntryPoint = "OpenIcon")]
		internal static extern bool OpenIcon(IntPtr hWnd);

		/// <summary>
		/// Fills the parent with no border, and IntegralHeight is off so the list can take any
		/// height the drop-down gives it.
		/// </summary>
		public static void ConfigureListBox(ListBox ctlBox, bool sorted)
		{
			ctlBox.Visible = true;
			ctlBox.Dock = DockStyle.Fill;
			ctlBox.IntegralHeight = false;
			ctlBox.BorderStyle = BorderStyle.None;
			ctlBox.Sorted = sorted;
		}

		/// <summary>
		/// Returns the first non-inherited custom attribute that is an instance of type, or null.
		/// </summary>
		public static object GetAttributeOfType(PropertyInfo info, Type type)
		{
			foreach (object attr in info.GetCustomAttributes(false))
			{
				if (type.IsInstanceOfType(attr))
				{
					return attr;
				}
			}
			return null;
		}

		/// <summary>
		/// Matches on the short class name only, so the attribute type need not be referenced here;
		/// returns the first match or null.
		/// </summary>
		public static object GetAttributeByTypeName(PropertyInfo info, string type)
		{
			foreach (object attr in info.GetCustomAttributes(false))
			{
				if (attr.GetType().Name == type)
				{
					return attr;
				}
			}
			return null;
		}

		public static string GetRegistryFileUrl(string subPath)
		{
			Microsoft.Win32.RegistryKey registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(ChartInfo.RegistryPath);
			if (registry == null)
			{
				return "";
			}
			object val = registry.GetValue("PathName");
			string entry = subPath;
			if (val != null && val is string)
			{
				entry = (string)val;
				if (entry != "")
				{
					string asmFile = Path.Combine(Path.Combine(entry, "bin"), subPath);
					entry = "file:///" + asmFile.Replace(@"\", "/");
				}
			}
			registry.Close();

			return entry;
		}

		/// <summary>
		/// Unlike GetRegistryFileUrl, this returns null when PathName is absent or not a string, ""
		/// when PathName is empty, and otherwise PathName joined with subPath without the bin
		/// folder.
		/// </summary>
		public static string GetRegistryFilePath(string subPath)
		{
			Microsoft.Win32.RegistryKey registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(ChartInfo.RegistryPath);
			if (registry == null)
			{
				return "";
			}
			object val = registry.GetValue("PathName");
			string entry = null;
			if (val != null && val is string)
			{
				entry = (string)val;
				if (entry != "")
				{
					entry = Path.Combine(entry, subPath);
				}
			}
			registry.Close();

			return entry;
		}

		/// <summary>
		/// Cache for ShouldShowWizard: once m_bSet is true the registry is not read again in this
		/// process, and SetShowWizard writes the cache directly.
		/// </summary>
		static bool m_bSet = false;
		static bool m_ShowWizard = false;
		/// <summary>
		/// Defaults to true; only a ShowWizard string value of "0" turns it off, and a missing key
		/// leaves it true.
		/// </summary>
		public static bool ShouldShowWizard()
		{
			if (m_bSet) return m_ShowWizard;
			m_bSet = true;
			m_ShowWizard = true;
			Microsoft.Win32.RegistryKey registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(ChartInfo.RegistryPath);
			if (registry == null)
			{
				return m_ShowWizard;
			}
			object val = registry.GetValue("ShowWizard");
			if (val != null && val is string)
			{
				if ((string)val == "0") m_ShowWizard = false;
			}
			registry.Close();

			return m_ShowWizard;
		}

		/// <summary>
		/// The cache is updated first, so when the key cannot be opened the new setting holds for
		/// this process but is not stored.
		/// </summary>
		public static void SetShowWizard(bool b)
		{
			m_bSet = true;
			m_ShowWizard = b;
			Microsoft.Win32.RegistryKey registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(ChartInfo.RegistryPath, true);
			if (registry == null)
			{
				return;
			}
			registry.SetValue("ShowWizard", (b) ? "1" : "0");
			registry.Close();
		}
	}
}
