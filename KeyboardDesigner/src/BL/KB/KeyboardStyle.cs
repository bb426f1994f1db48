/*
 * Key styles are KeyboardKey objects identified by a style ID. Adding a style whose ID is already
 * held makes the collection return the earlier style instead of the new one.
 */
using System;

namespace KeyboardDesigner.BL.KB
{
	#region KeyboardKeyStyle

	[Serializable]
	internal class KeyboardKeyStyle : KeyboardKey
	{
		public KeyboardKeyStyle(int styleID, KeyboardTemplate parent) : base(styleID, parent)
		{
		}
	}
	#endregion
	#region KeyboardStyleCollection
	[Serializable]
	internal class KeyboardStyleCollection : KDUtilities.AbstractCollection<KeyboardKeyStyle>
	{
		public KeyboardKeyStyle AddKeyStyle(int styleID, KeyboardTemplate parent)
		{
			KeyboardKeyStyle style = new KeyboardKeyStyle(styleID, parent);
			try
			{
				Add(style);
				return style;
			}
			catch (KDException)
			{
				string name = style.Name;
				KDUtilities.KDLogger.WriteEntry("A style with id '" + name + "' already exists, using previous one.");// NO LANG
				style.Dispose();
				return LookUp(name, StringComparison.CurrentCulture);
			}
		}
	}

	#endregion
}
