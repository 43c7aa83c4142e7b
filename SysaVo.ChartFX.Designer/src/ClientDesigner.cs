/*
 * Gives the chart control its design-time behavior: context-menu verbs and a setup wizard for a
 * newly placed chart. ChartDesignerVerbs builds the verbs and loads an external designer object by
 * name through DesignUtilities. It wraps that object in ExternalDesignerProxy, which forwards verb
 * and property requests by reflection. ClientDesigner owns one ChartDesignerVerbs, hands it the
 * component in Initialize, and runs the wizard through the external designer. It raises change
 * notifications around the wizard.
 */
using System;
using System.ComponentModel.Design;
using System.Windows.Forms.Design;

using SysaVo.ChartFX.Base;

namespace SysaVo.ChartFX.Designer
{
	/// <summary>
	/// Each interface call is forwarded to the wrapped object's public method named with an
	/// IExternalDesigner_ prefix, looked up by reflection on every call; enum arguments are cast to
	/// int, so the target methods take int in that position.
	/// </summary>
	internal sealed class ExternalDesignerProxy : IExternalDesigner
	{
		private object m_instance;

		public ExternalDesignerProxy(object instance)
		{
			m_instance = instance;
		}

		object IExternalDesigner.OnVerb(DesignVerb verb, object arg1, object arg2, bool arg3)
		{
			System.Type type = m_instance.GetType();
			System.Reflection.MethodInfo method = type.GetMethod("IExternalDesigner_OnVerb");
			return method.Invoke(m_instance, new object[] { (int)verb, arg1, arg2, arg3 });
		}
		object IExternalDesigner.GetProperty(DesignProperty property, object arg1)
		{
			System.Type type = m_instance.GetType();
			System.Reflection.MethodInfo method = type.GetMethod("IExternalDesigner_GetProperty");
			return method.Invoke(m_instance, new object[] { (int)property, arg1 });
		}
		void IExternalDesigner.SetProperty(DesignProperty property, object arg1, object arg2)
		{
			System.Type type = m_instance.GetType();
			System.Reflection.MethodInfo method = type.GetMethod("IExternalDesigner_SetProperty");
			method.Invoke(m_instance, new object[] { (int)property, arg1, arg2 });
		}
	}

	internal sealed class ChartDesignerVerbs
	{
		/// <summary>
		/// Built on the first read of Verbs and reused afterwards, so the optional upgrade verb
		/// reflects the registry check made at that moment.
		/// </summary>
		private DesignerVerbCollection m_verbs = null;
		/// <summary>
		/// Stays null when DesignUtilities.CreateInstance returns null; each verb handler and
		/// OnWizardRequested that use it check for null and then do nothing.
		/// </summary>
		internal IExternalDesigner externalDesigner;
		private System.ComponentModel.IComponent m_component;
		private EventHandler m_Wizard_VerbHandler;

		/// <summary>
		/// The wizard handler comes from the owning designer, so the Wizard verb runs
		/// ClientDesigner.OnWizardRequested.
		/// </summary>
		public ChartDesignerVerbs(EventHandler wizardHandler)
		{
			object instance = null;

			instance = DesignUtilities.CreateInstance("ChartDesigner");
			if (instance != null)
			{
				externalDesigner = CreateExternalDesigner(instance);
			}
			m_Wizard_VerbHandler = wizardHandler;
		}

		public IExternalDesigner CreateExternalDesigner(object instance)
		{
			return new ExternalDesignerProxy(instance);
		}

		public DesignerVerbCollection Verbs
		{
			get
			{
				if (m_verbs == null)
				{
					m_verbs = new DesignerVerbCollection();
					m_verbs.Add(new DesignerVerb("Wizard", m_Wizard_VerbHandler));
					m_verbs.Add(new DesignerVerb("Sample Center", new EventHandler(ShowSampleCenter)));
					m_verbs.Add(new DesignerVerb("Check for Updates", new EventHandler(CheckForUpdates)));
					if (CheckNewRelease())
					{
						m_verbs.Add(new DesignerVerb("Upgrade to Chart FX for Visual Studio 2005", new EventHandler(SwitchToNewRelease)));
					}
				}

				return m_verbs;
			}
		}

		/// <summary>
		/// Write-only; null until ClientDesigner.Initialize sets it, after which the upgrade and
		/// update-check handlers pass it on.
		/// </summary>
		public System.ComponentModel.IComponent Component
		{
			set
			{
				m_component = value;
			}
		}

		/// <summary>
		/// True only when the runtime major version is 2 or higher and a specific LocalMachine
		/// registry key opens; the key is closed at once because only its existence matters.
		/// </summary>
		private bool CheckNewRelease()
		{
			System.Version ver = Environment.Version;
			if (ver.Major < 2) return false;

			Microsoft.Win32.RegistryKey registry = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"Software\SysaVo, Inc.\ChartFX for .NET\7.0");
			if (registry != null)
			{
				registry.Close();
				return true;
			}
			return false;
		}

		private void SwitchToNewRelease(object sender, EventArgs e)
		{
			if (externalDesigner != null)
			{
				externalDesigner.OnVerb(DesignVerb.SwitchFrameworkVersion, m_component, this, false);
			}
		}

		private void CheckForUpdates(object sender, EventArgs e)
		{
			// The string from DesignUtilities.Environment is appended as the query part of the
			// address passed to GotoUrl.
			string env = DesignUtilities.Environment(m_component);

			DesignUtilities.GotoUrl("http://support.vendor.example/CheckForUpdates/?" + env);
		}

		private void ShowSampleCenter(object sender, EventArgs e)
		{
			if (externalDesigner != null)
			{
				externalDesigner.OnVerb(DesignVerb.SampleCenter, null, null, false);
			}
		}
	}

	public class ClientDesigner : System.Windows.Forms.Design.ControlDesigner
	{
		private ChartDesignerVerbs m_verbHandler;
		/// <summary>
		/// True only while the wizard runs for a freshly placed component; OnWizardRequested passes
		/// it to the external designer and clears it afterwards.
		/// </summary>
		private bool m_setDefaults = false;

		public ClientDesigner()
			: base()
		{
			m_verbHandler = new ChartDesignerVerbs(new EventHandler(OnWizardRequested));
		}

		public override DesignerVerbCollection Verbs
		{
			get
			{
				return m_verbHandler.Verbs;
			}
		}

		public override void Initialize(System.ComponentModel.IComponent component)
		{
			base.Initialize (component);

			m_verbHandler.Component = component;
		}

		/// <summary>
		/// The wizard runs here only when a component exists and DesignUtilities.ShowWizard returns
		/// true, and then in defaults mode.
		/// </summary>
		public override void OnSetComponentDefaults()
		{
			if (Component != null
				&& DesignUtilities.ShowWizard())
			{
				m_setDefaults = true;
				OnWizardRequested(null, EventArgs.Empty);
			}
		}

		/// <summary>
		/// RaiseComponentChanging precedes the wizard so the host can track the edit;
		/// ComponentChanged follows only when the external designer returns true, which must be a
		/// boxed bool or the cast throws. The sender is the target only when no component is set.
		/// </summary>
		internal void OnWizardRequested(object sender, EventArgs e)
		{
			if (m_verbHandler.externalDesigner != null)
			{
				RaiseComponentChanging(null);

				bool bChanged;
				if (Component != null)
				{
					bChanged = (bool)(m_verbHandler.externalDesigner.OnVerb(DesignVerb.Wizard, Component, this, m_setDefaults));
				}
				else
				{
					bChanged = (bool)(m_verbHandler.externalDesigner.OnVerb(DesignVerb.Wizard, sender, this, m_setDefaults));
				}
				if (bChanged)
				{
					RaiseComponentChanged(null, null, null);
				}
				m_setDefaults = false;
			}
		}

		/// <summary>
		/// Runs the wizard with a caller-chosen defaults flag and then restores the earlier flag,
		/// undoing the reset to false that OnWizardRequested performs.
		/// </summary>
		public void ForceWizard(bool bNewChart)
		{
			bool save = m_setDefaults;
			m_setDefaults = bNewChart;
			OnWizardRequested(null, EventArgs.Empty);
			m_setDefaults = save;
		}
	}
}
