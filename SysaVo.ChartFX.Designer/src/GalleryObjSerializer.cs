/*
 * Serializes the gallery object with the default CodeDom serializer, then edits the generated
 * property assignments; deserialization is passed straight through. Each assignment whose left
 * side is a property reference gets its target wrapped in a cast to the value's runtime type. The
 * output thus reads as ((T)target).Prop = value.
 */
using System.CodeDom;
using System.ComponentModel.Design.Serialization;

using SysaVo.ChartFX.Base;

namespace SysaVo.ChartFX.Designer
{
	public class GalleryObjSerializer : CodeDomSerializer
	{
		public override object Deserialize(IDesignerSerializationManager manager, object codeObject)
		{
			CodeDomSerializer baseSerializer;

			baseSerializer = (CodeDomSerializer)manager.GetSerializer(typeof(object), typeof(CodeDomSerializer));

			return baseSerializer.Deserialize(manager, codeObject);
		}

		public override object Serialize(IDesignerSerializationManager manager, object value)
		{
			CodeDomSerializer baseSerializer;

			baseSerializer = (CodeDomSerializer)manager.GetSerializer(typeof(object), typeof(CodeDomSerializer));

			object codeObject = baseSerializer.Serialize(manager, value);;

			// cycle ChartCtrl->Gallery... assignments
			if (codeObject is CodeStatementCollection)
			{
				CodeStatementCollection col = (CodeStatementCollection)codeObject;
				foreach (CodeStatement stat in col)
				{
					if (stat is CodeAssignStatement)
					{
						CodeAssignStatement ass = (CodeAssignStatement)stat;
						CodeExpression left = ass.Left;
						if (left is CodePropertyReferenceExpression)
						{
							CodePropertyReferenceExpression refx = (CodePropertyReferenceExpression)left;
							refx.TargetObject = new CodeCastExpression(value.GetType().FullName, refx.TargetObject);
						}
					}
				}
			}

			return codeObject;
		}
	}
}
