/*
 * Gives C# access to the static filters of javax/lang/model/util/ElementFilter. Each kind
 * (constructors, fields, methods, packages and types) has two overloads. One takes a Java Set and
 * returns a Set; the other takes an Iterable and returns a List. The static constructor looks up
 * all ten with GetStaticMethod. Every method passes null as the target, because the Java methods
 * are static, and wraps the result in a SetJNIImpl or ListJNIImpl.
 */
using System;
using Caffeine.Jni;
namespace javax.lang.model.util
{
    public class ElementFilter : java.lang.Object
    {
        static ElementFilter() {
			clazz = JClass.ForName("javax/lang/model/util/ElementFilter");
			// The descriptors tell the overloads apart. (Ljava/util/Set;)Ljava/util/Set; takes and
			// returns a Set, while (Ljava/lang/Iterable;)Ljava/util/List; takes an Iterable and
			// returns a List.
			constructorsIn_mid0 = clazz.GetStaticMethod("constructorsIn", "(Ljava/util/Set;)Ljava/util/Set;");
			constructorsIn_mid1 = clazz.GetStaticMethod("constructorsIn", "(Ljava/lang/Iterable;)Ljava/util/List;");
			fieldsIn_mid2 = clazz.GetStaticMethod("fieldsIn", "(Ljava/util/Set;)Ljava/util/Set;");
			fieldsIn_mid3 = clazz.GetStaticMethod("fieldsIn", "(Ljava/lang/Iterable;)Ljava/util/List;");
			methodsIn_mid4 = clazz.GetStaticMethod("methodsIn", "(Ljava/lang/Iterable;)Ljava/util/List;");
			methodsIn_mid5 = clazz.GetStaticMethod("methodsIn", "(Ljava/util/Set;)Ljava/util/Set;");
			packagesIn_mid6 = clazz.GetStaticMethod("packagesIn", "(Ljava/util/Set;)Ljava/util/Set;");
			packagesIn_mid7 = clazz.GetStaticMethod("packagesIn", "(Ljava/lang/Iterable;)Ljava/util/List;");
			typesIn_mid8 = clazz.GetStaticMethod("typesIn", "(Ljava/lang/Iterable;)Ljava/util/List;");
			typesIn_mid9 = clazz.GetStaticMethod("typesIn", "(Ljava/util/Set;)Ljava/util/Set;");
		}
		/// <summary>
		/// Protected, and no ElementFilter constructor handle is looked up, so only a subclass can
		/// supply a Java constructor.
		/// </summary>
		protected ElementFilter (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		/// <summary>
		/// Wraps an existing Java reference; with the protected constructor, this is the only
		/// public way to get an instance.
		/// </summary>
		public ElementFilter (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}
		
		static JMethod constructorsIn_mid0;
		/// <summary>
		/// Takes a Set and returns a Set; the SetJNIImpl wrapper is returned as java.util.Set.
		/// </summary>
		public static java.util.Set constructorsIn (java.util.Set arg0)
		{
			JMethod m = constructorsIn_mid0;
			java.util.SetJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			// The null target marks a static call: the handle came from GetStaticMethod, so no
			// instance is needed.
			__return = new java.util.SetJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod constructorsIn_mid1;
		/// <summary>
		/// Called when the argument's static type is Iterable. The Java result is a List, so it is
		/// wrapped in a ListJNIImpl.
		/// </summary>
		public static java.util.List constructorsIn (java.lang.Iterable arg0)
		{
			JMethod m = constructorsIn_mid1;
			java.util.ListJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.ListJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod fieldsIn_mid2;
		public static java.util.Set fieldsIn (java.util.Set arg0)
		{
			JMethod m = fieldsIn_mid2;
			java.util.SetJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.SetJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod fieldsIn_mid3;
		public static java.util.List fieldsIn (java.lang.Iterable arg0)
		{
			JMethod m = fieldsIn_mid3;
			java.util.ListJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.ListJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod methodsIn_mid4;
		/// <summary>
		/// For methodsIn, mid4 is the Iterable overload and mid5 the Set overload, the reverse of
		/// the constructorsIn and fieldsIn numbering. The field named in each body is what picks
		/// the Java overload.
		/// </summary>
		public static java.util.List methodsIn (java.lang.Iterable arg0)
		{
			JMethod m = methodsIn_mid4;
			java.util.ListJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.ListJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod methodsIn_mid5;
		public static java.util.Set methodsIn (java.util.Set arg0)
		{
			JMethod m = methodsIn_mid5;
			java.util.SetJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.SetJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod packagesIn_mid6;
		/// <summary>
		/// packagesIn again puts the Set overload first (mid6) and the Iterable overload second
		/// (mid7).
		/// </summary>
		public static java.util.Set packagesIn (java.util.Set arg0)
		{
			JMethod m = packagesIn_mid6;
			java.util.SetJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.SetJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod packagesIn_mid7;
		public static java.util.List packagesIn (java.lang.Iterable arg0)
		{
			JMethod m = packagesIn_mid7;
			java.util.ListJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.ListJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod typesIn_mid8;
		/// <summary>
		/// typesIn follows the methodsIn order: mid8 takes an Iterable and mid9 takes a Set.
		/// </summary>
		public static java.util.List typesIn (java.lang.Iterable arg0)
		{
			JMethod m = typesIn_mid8;
			java.util.ListJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.ListJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
		
		static JMethod typesIn_mid9;
		public static java.util.Set typesIn (java.util.Set arg0)
		{
			JMethod m = typesIn_mid9;
			java.util.SetJNIImpl __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = new java.util.SetJNIImpl (m.CallObject ((Caffeine.Jni.JObject)null, jargs));
			return __return;
		}
    }
}
