/*
 * Edits a chart collection in the designer's collection dialog by reflecting on the collection
 * type passed to the constructor. That type supplies the element type and the Clear and Add calls.
 * Each new item is passed through DesignUtilities.CallMethod to the context instance's
 * GetDisplayInfo. On commit the collection is rebuilt and the host control repainted.
 */
using System;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Reflection;
using System.Windows.Forms;

using SysaVo.ChartFX.Base;

namespace SysaVo.ChartFX.Designer
{
	public sealed class CfxCollectionEditor : System.ComponentModel.Design.CollectionEditor
	{
		private Type m_type;

		/// <summary>
		/// The base gets CollectionBase, while m_type, the real collection type, drives every
		/// reflective lookup below.
		/// </summary>
		public CfxCollectionEditor(Type type)
			: base(typeof(System.Collections.CollectionBase))
		{
			m_type = type;
		}

		protected override object CreateInstance(Type itemType)
		{
			object newItem;
			newItem = base.CreateInstance(itemType);
			object editValue = Context.Instance;
			DesignUtilities.CallMethod(editValue, "SysaVo.ChartFX.Base.IProvidesDisplayInfo", "GetDisplayInfo", new object[] { newItem });
			return newItem;
		}

		protected override object SetItems(object editValue, object[] value)
		{
			MethodInfo method;

			// The collection is emptied and refilled in dialog order, so the final contents and
			// order are exactly the dialog's list; EndEdit runs last, after the repaint.
			method = m_type.GetMethod("Clear");
			method.Invoke(editValue, new object[] {});
			method = m_type.GetMethod("Add");
			object[] par = new object[1];
			for (int i = 0; i < value.Length; i++)
			{
				par[0] = (object)value[i];
				method.Invoke(editValue, par);
			}

			Control parent = Context.Instance as Control;
			if (parent != null)
			{
				parent.Refresh();
			}

			DesignUtilities.CallMethod(editValue, "SysaVo.ChartFX.Base.ICollectionEditable", "EndEdit", new object[] {});
			return editValue;
		}

		protected override Type CreateCollectionItemType()
		{
			// The indexer getter's return type becomes the item type, so the dialog creates
			// instances of whatever the typed indexer returns.
			MethodInfo method = m_type.GetMethod("get_Item");
			return method.ReturnType;
		}
	}
}
