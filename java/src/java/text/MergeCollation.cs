/*
 * Bridges C# to a Java text class of the same name through JNI. The static constructor resolves
 * its one constructor and eight instance method handles. Each C# method then forwards its
 * arguments through the handle for this object and wraps any returned Java reference in a C#
 * proxy. The type is internal and sealed, so only this assembly can reach it, and it cannot be
 * subclassed.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.text
{
	internal sealed class MergeCollation : java.lang.Object
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JMethod getItemAt_mid0;
		static readonly JMethod getCount_mid1;
		static readonly JMethod emitPattern_mid2;
		static readonly JMethod emitPattern_mid3;
		static readonly JMethod setPattern_mid4;
		static readonly JMethod getPattern_mid5;
		static readonly JMethod getPattern_mid6;
		static readonly JMethod addPattern_mid7;

		// Constructors ------------------------------------------------
		static MergeCollation()
		{
			clazz = JClass.ForName("java/text/MergeCollation");
			
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			getItemAt_mid0 = clazz.GetMethod("getItemAt", "(I)Ljava/text/PatternEntry;");
			getCount_mid1 = clazz.GetMethod("getCount", "()I");
			// emitPattern and getPattern are each looked up twice because JNI tells overloads
			// apart only by descriptor: ()Ljava/lang/String; takes nothing, and
			// (Z)Ljava/lang/String; takes a boolean.
			emitPattern_mid2 = clazz.GetMethod("emitPattern", "()Ljava/lang/String;");
			emitPattern_mid3 = clazz.GetMethod("emitPattern", "(Z)Ljava/lang/String;");
			setPattern_mid4 = clazz.GetMethod("setPattern", "(Ljava/lang/String;)V");
			getPattern_mid5 = clazz.GetMethod("getPattern", "(Z)Ljava/lang/String;");
			getPattern_mid6 = clazz.GetMethod("getPattern", "()Ljava/lang/String;");
			addPattern_mid7 = clazz.GetMethod("addPattern", "(Ljava/lang/String;)V");
			
		}

		public MergeCollation(java.lang.String arg0) : base(ctor0, arg0)
		{
		}
		
		protected MergeCollation(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public MergeCollation(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		/// <summary>
		/// The Java result is wrapped in a new PatternEntry proxy on every call, so two calls with
		/// the same index give two distinct C# objects.
		/// </summary>
		public PatternEntry getItemAt(int arg0)
		{
			var __return = new PatternEntry(getItemAt_mid0.CallObject(this, arg0));
			return __return;

		}
		public int getCount()
		{
			// The int comes back by value through CallInt, with no wrapping.
			var __return = getCount_mid1.CallInt(this);
			return __return;

		}
		public java.lang.String emitPattern()
		{
			var __return = new java.lang.String(emitPattern_mid2.CallObject(this));
			return __return;

		}
		public java.lang.String emitPattern(bool arg0)
		{
			var __return = new java.lang.String(emitPattern_mid3.CallObject(this, arg0));
			return __return;

		}
		/// <summary>
		/// setPattern and addPattern return void, so they use CallVoid and give nothing back. This
		/// proxy keeps no state of its own, and whatever the call changes is held by the Java
		/// object.
		/// </summary>
		public void setPattern(java.lang.String arg0)
		{
			setPattern_mid4.CallVoid(this, arg0);

		}
		public java.lang.String getPattern(bool arg0)
		{
			var __return = new java.lang.String(getPattern_mid5.CallObject(this, arg0));
			return __return;

		}
		public java.lang.String getPattern()
		{
			var __return = new java.lang.String(getPattern_mid6.CallObject(this));
			return __return;

		}
		public void addPattern(java.lang.String arg0)
		{
			addPattern_mid7.CallVoid(this, arg0);

		}

	} /* End class MergeCollation */

} /* End namespace java.text */
