/*
 * Exposes a Java org.w3c.dom.stylesheets.MediaList to C# through JNI. The class and six method IDs
 * are resolved once in the static constructor, and each instance call is forwarded to its ID with
 * this as the target.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.stylesheets
{
	public sealed class MediaListJNIImpl : java.lang.Object, MediaList
	{
		static readonly JClass clazz;
		static readonly JMethod getLength_mid0;
		static readonly JMethod item_mid1;
		static readonly JMethod appendMedium_mid2;
		static readonly JMethod deleteMedium_mid3;
		static readonly JMethod getMediaText_mid4;
		static readonly JMethod setMediaText_mid5;
		
		static MediaListJNIImpl()
		{
			clazz = JClass.ForName("org/w3c/dom/stylesheets/MediaList");
			getLength_mid0 = clazz.GetMethod("getLength", "()I");
			// Unlike NamedNodeMap.item, this item returns a Java String, which the item method
			// below wraps in java.lang.String rather than in a node wrapper.
			item_mid1 = clazz.GetMethod("item", "(I)Ljava/lang/String;");
			appendMedium_mid2 = clazz.GetMethod("appendMedium", "(Ljava/lang/String;)V");
			deleteMedium_mid3 = clazz.GetMethod("deleteMedium", "(Ljava/lang/String;)V");
			getMediaText_mid4 = clazz.GetMethod("getMediaText", "()Ljava/lang/String;");
			setMediaText_mid5 = clazz.GetMethod("setMediaText", "(Ljava/lang/String;)V");
		}

		/// <summary>
		/// Wraps an existing JObject; nothing here creates a new Java list.
		/// </summary>
		public MediaListJNIImpl(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		public int getLength()
		{
			return getLength_mid0.CallInt(this);
		}

		public java.lang.String item(int arg0)
		{
			return new java.lang.String(item_mid1.CallObject(this, arg0));
		}

		public void appendMedium(java.lang.String arg0)
		{
			appendMedium_mid2.CallVoid(this, arg0);
		}

		public void deleteMedium(java.lang.String arg0)
		{
			deleteMedium_mid3.CallVoid(this, arg0);
		}

		public java.lang.String getMediaText()
		{
			return new java.lang.String(getMediaText_mid4.CallObject(this));
		}

		public void setMediaText(java.lang.String arg0)
		{
			setMediaText_mid5.CallVoid(this, arg0);
		}
	}
}
