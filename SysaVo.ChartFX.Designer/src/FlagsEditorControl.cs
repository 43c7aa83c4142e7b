/*
 * Edits an enum property as a checked list and returns the OR of the checked items' values. Init
 * fills the list from the enum's names and values. When the property carries an attribute whose
 * class is named FlagEditorGroupAttribute, Init also reads its GroupFlags mask. OnItemCheck then
 * uses that mask to keep at most one item checked per group of adjacent bits.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using System.Reflection;

using SysaVo.ChartFX.Base;

namespace SysaVo.ChartFX.Designer
{
	internal sealed class FlagsEditorControl : Control, IExternalEditor
	{
		internal CheckedListBox flagsList;
		/// <summary>
		/// Enum.GetValues result in declaration order; FlagItem.index points into it.
		/// </summary>
		internal Array enumValues;
		/// <summary>
		/// Each set bit starts a group that runs up to the next set bit; see OnItemCheck for a
		/// worked example.
		/// </summary>
		internal int groupFlags;
		internal EditState editState;

		public FlagsEditorControl()
			: base()
		{
			flagsList = new CheckedListBox();
			flagsList.Parent = this;
			DesignerHelper.ConfigureListBox(flagsList, false);
		}

		void IExternalEditor.Init(object context, object editorService, object value)
		{
			ITypeDescriptorContext pContext = (ITypeDescriptorContext)context;
			PropertyDescriptor pProp = pContext.PropertyDescriptor;
			Type pType = pProp.PropertyType;
			// A non-enum property leaves the list empty and the ItemCheck handler unattached.
			if (!pType.IsEnum) return;
			Attribute psaAttrs =
				(Attribute)DesignerHelper.GetAttributeByTypeName(
				pContext.Instance.GetType().GetProperty(pProp.Name),
				"FlagEditorGroupAttribute");
			if (psaAttrs == null)
			{
				editState &= ~EditState.HasGroup;
			}
			else
			{
				Type info = psaAttrs.GetType();
				PropertyInfo attrVal = info.GetProperty("GroupFlags");
				editState |= EditState.HasGroup;
				groupFlags = (int)attrVal.GetValue(psaAttrs, null);
			}
			string[] strs = Enum.GetNames(pType);
			enumValues = Enum.GetValues(pType);
			int i = 0;
			int lValue = (int)value;
			// A member is checked when it shares a bit with the current value, so a zero member is
			// never checked; with an active group it is left out. i still advances so
			// FlagItem.index stays aligned with strs and enumValues.
			foreach (int val in enumValues)
			{
				if ((editState & EditState.HasGroup) != 0 && groupFlags != 0 && val == 0)
				{
					i++;
					continue;
				}
				bool bChecked;
				if ((val & lValue) != 0)
				{
					bChecked = true;
				}
				else
				{
					bChecked = false;
				}
				flagsList.Items.Add(new FlagItem(strs[i], i), bChecked);
				i++;
			}
			// Attached after filling, so the initial checks bypass the grouping rules.
			flagsList.ItemCheck += new ItemCheckEventHandler(OnItemCheck);
		}

		/// <summary>
		/// ORs the values of the checked items; with items 1 and 4 checked the result is 5,
		/// converted to the property's enum type.
		/// </summary>
		object IExternalEditor.GetCurrentValue(object context, object value)
		{
			int i;
			int iCount = flagsList.Items.Count;
			int lVal = 0;

			// adds all the values together
			for (i = 0; i < iCount; i++)
			{
				if (flagsList.GetItemChecked(i))
				{
					FlagItem cbItem = (FlagItem)flagsList.Items[i];
					lVal |= (int)enumValues.GetValue(cbItem.index);
				}
			}

			return Enum.ToObject(((ITypeDescriptorContext)context).PropertyDescriptor.PropertyType, lVal);
		}

		/// <summary>
		/// With values 1,2,4,8 and groupFlags 5, the groups are {1,2} and {4,8}. Checking 2
		/// unchecks 1, and checking 4 unchecks 8. The scans step one list item per bit. A checked
		/// item stays checked unless both its value and the bit below it are in groupFlags, so
		/// unchecking 4 is refused.
		/// </summary>
		private void OnItemCheck(object sender, ItemCheckEventArgs e)
		{
			if ((editState & EditState.HasGroup) == 0 || groupFlags == 0 ||
				(editState & EditState.Updating) != 0) return;

			int i;
			int iIndex = e.Index;
			int lValNum, lVal;
			FlagItem cbItem = (FlagItem)flagsList.Items[iIndex];
			lValNum = (int)enumValues.GetValue(cbItem.index);
			if (e.CurrentValue == CheckState.Checked)
			{
				if ((groupFlags & lValNum) != 0 && (groupFlags & (lValNum >> 1)) != 0)
				{
					e.NewValue = CheckState.Unchecked;
				}
				else
				{
					e.NewValue = e.CurrentValue;
				}
			}
			else
			{
				// Updating makes the nested ItemCheck events raised by SetItemChecked below return
				// at once; it is cleared on both exits.
				editState |= EditState.Updating;
				e.NewValue = CheckState.Checked;
				if ((groupFlags & lValNum) == 0)
				{
					for (i = iIndex - 1, lVal = lValNum >> 1; i >= 0; i--)
					{
						if (flagsList.GetItemChecked(i))
						{
							flagsList.SetItemChecked(i, false);
							editState &= ~EditState.Updating;
							return;
						}
						if ((lVal & groupFlags) != 0) break;
						lVal >>= 1;
					}
				}
				int iCount = flagsList.Items.Count;
				for (i = iIndex + 1, lVal = lValNum << 1; i < iCount; i++)
				{
					if ((lVal & groupFlags) != 0) break;
					if (flagsList.GetItemChecked(i))
					{
						flagsList.SetItemChecked(i, false);
						break;
					}
					lVal <<= 1;
				}
				editState &= ~EditState.Updating;
			}
		}
	}
}
