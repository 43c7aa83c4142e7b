/*
 * Two drop-down list editors built on ListEditorBase, each filling a fixed list of names and
 * preselecting the entry matching the current value before DoInit. The format editor matches
 * case-insensitively and keeps the old string when nothing is selected. The theme editor matches
 * exactly, preselects the first entry when nothing matches, and returns the original value when
 * the selection has not moved.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;

using SysaVo.ChartFX.Base;

namespace SysaVo.ChartFX.Designer
{
	internal sealed class FormatEditorControl : ListEditorBase, IExternalEditor
	{
		private string m_oldvalue;

		public FormatEditorControl()
			: base(false)
		{
		}

		void IExternalEditor.Init(object context, object editorService, object value)
		{
			int i;
			ListBox.ObjectCollection c = ctlBox.Items;

			c.Add("Auto");
			c.Add(".NET");
			c.Add("Image");
			c.Add("SVG");
			c.Add("Flash");

			currPos = -1;

			m_oldvalue = (string)value;

			i = 0;
			// No break, so a later match wins; with no match currPos stays -1 and nothing is
			// selected.
			foreach (string item in c)
			{
				if (String.Compare(item, m_oldvalue, true) == 0)
				{
					currPos = i;
				}
				i++;
			}
			
			ctlBox.SelectedIndex = currPos;
			base.DoInit(context, editorService, value);
		}

		object IExternalEditor.GetCurrentValue(object context, object value)
		{
			if (ctlBox.SelectedIndex == -1)
			{
				return m_oldvalue;
			}

			return (string)ctlBox.SelectedItem;
		}
	}

	internal sealed class ThemeEditorControl : ListEditorBase, IExternalEditor
	{
		public ThemeEditorControl()
			: base(true)
		{
		}

		void IExternalEditor.Init(object context, object editorService, object value)
		{
			ListBox.ObjectCollection c = ctlBox.Items;
			c.Add("Default.Windows");
			c.Add("Default.ChartFX6");
			c.Add("Default.EarthTones");
			c.Add("Default.ModernBusiness");
			c.Add("Default.Alternate");
			c.Add("Nature.Sky");
			c.Add("Mesa.Mesa");
			c.Add("Nature.Adventure");
			c.Add("HighContrast.HighContrast");
			c.Add("DarkPastels.Pastels");
			c.Add("DarkPastels.AltPastels");
			c.Add("ChartFX5.ChartFX5");
			currPos = 0;
			int iCount = c.Count;
			for (int i = 0; i < iCount; i++)
			{
				if ((string)c[i] == (string)value)
				{
					currPos = i;
					break;
				}
			}
			ctlBox.SelectedIndex = currPos;
			base.DoInit(context, editorService, value);
		}

		object IExternalEditor.GetCurrentValue(object context, object value)
		{
			// Comparing with currPos returns the incoming value object when the selection is
			// unchanged, even if that value matched no entry and the first one was preselected.
			if (currPos == ctlBox.SelectedIndex)
			{
				return value;
			}

			return (string)ctlBox.SelectedItem;
		}
	}
}
