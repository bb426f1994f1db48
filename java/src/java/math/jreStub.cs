/*
 * Wraps Java classes from java.math, java.net and java.lang as C# classes that call into a Java VM
 * through the JClass, JConstructor and JMethod types. Each class looks up its Java class once, by
 * internal name, in a static field. It then resolves constructors and methods from that class by
 * name and JNI type descriptor. Each public C# member forwards to the matching Call method with
 * its arguments in an object array, and wraps any object result in a new C# wrapper built from the
 * returned reference. The first directive turns off C# warning CS0109 (a member marked new that
 * hides nothing) for the whole file.
 */
#pragma warning disable 109
using System;
using Caffeine.Jni;

namespace java.math 
{
	/// <summary>
	/// Wrapper for java.math.MathContext. Its only fields are static handles, so every query is
	/// answered by the Java object it wraps.
	/// </summary>
	public sealed class MathContext : java.lang.Object, java.io.Serializable
	{
		/// <summary>
		/// Each public constructor picks one resolved Java constructor and boxes its arguments into
		/// an object array. The protected constructor lets a subclass pass a constructor of its
		/// own. The JObject constructor wraps an object that already exists, as the method wrappers
		/// below do with their results.
		/// </summary>
		public MathContext(java.lang.String arg0) : base(ctor0, new object[] { arg0})  { }
		/// <summary>
		/// The descriptor (ILjava/math/RoundingMode;)V takes an int and then a RoundingMode, so the
		/// array must hold arg0 before arg1.
		/// </summary>
		public MathContext(int arg0, java.math.RoundingMode arg1) : base(ctor1, new object[] { (object)arg0, (object)arg1})  { }
		public MathContext(int arg0) : base(ctor2, new object[] { (object)arg0})  { }
		protected MathContext(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public MathContext(JObject other) : base(other) {}
		
		/// <summary>
		/// C# runs static field initializers in textual order, so this field must stay above the
		/// handle fields below: they call GetConstructor and GetMethod on it while initializing.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/math/MathContext");
		/// <summary>
		/// The property shares its name with its type. C# resolves JClass.ForName in the
		/// initializers to the type's static method because the property's type is that same type.
		/// </summary>
		public static JClass JClass {
			get { return clazz; }
		}
		
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(ILjava/math/RoundingMode;)V");
		private static readonly JConstructor ctor2 = clazz.GetConstructor("(I)V");
		private static readonly JMethod getPrecision_mid0 = clazz.GetMethod("getPrecision", "()I");
		private static readonly JMethod getRoundingMode_mid1 = clazz.GetMethod("getRoundingMode", "()Ljava/math/RoundingMode;");
		private static readonly JMethod equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
		
		public int getPrecision()
		{
			int __ret = getPrecision_mid0.CallInt((JObject)this, new object[] {  });
			return __ret;
		}
		
		public global::java.math.RoundingMode getRoundingMode()
		{
			// Each call wraps the returned reference in a new RoundingMode, so two calls give two
			// distinct C# objects even for the same Java value.
			global::java.math.RoundingMode __ret = new global::java.math.RoundingMode(getRoundingMode_mid1.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		public override bool equals(global::java.lang.Object arg0)
		{
			// The C# wrapper is passed as the argument, and the result comes from the Java equals
			// method.
			bool __ret = equals_mid2.CallBoolean((JObject)this, new object[] { arg0});
			return __ret;
		}
		
		public override global::java.lang.String toString()
		{
			global::java.lang.String __ret = new global::java.lang.String(toString_mid3.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		public override int hashCode()
		{
			// The hash comes from Java, as equals does, so the two stay consistent with each
			// other.
			int __ret = hashCode_mid4.CallInt((JObject)this, new object[] {  });
			return __ret;
		}
		
		
	}
}
namespace java.math 
{
	/// <summary>
	/// Wrapper for the Java enum RoundingMode. It has no public constructor: instances come from
	/// values, from valueOf, or from wrapping an existing JObject.
	/// </summary>
	public sealed class RoundingMode : java.lang.Enum
	{
		protected RoundingMode(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public RoundingMode(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/math/RoundingMode");
		public static JClass JClass {
			get { return clazz; }
		}
		
		/// <summary>
		/// These are resolved with GetStaticMethod because they belong to the class, not to an
		/// instance. The two valueOf handles differ only in their descriptors, one taking an int
		/// and one a String.
		/// </summary>
		private static readonly JMethod values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/math/RoundingMode;");
		private static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(I)Ljava/math/RoundingMode;");
		private static readonly JMethod valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/math/RoundingMode;");
		
		public static global::java.math.RoundingMode[] values()
		{
			// Static calls pass a null target, since there is no receiver instance.
			JObjectArray __jArr = new JObjectArray(values_mid0.CallObject((JObject)null, new object[] {  }));
			// The returned array reference is wrapped in JObjectArray, and its Elements are cast
			// to the wrapper array type.
			return (RoundingMode[])__jArr.Elements;
		}
		
		public static global::java.math.RoundingMode valueOf(int arg0)
		{
			// The int is boxed into the argument array to match the (I) parameter of this
			// overload.
			global::java.math.RoundingMode __ret = new global::java.math.RoundingMode(valueOf_mid1.CallObject((JObject)null, new object[] { arg0}));
			return __ret;
		}
		
		public static global::java.math.RoundingMode valueOf(java.lang.String arg0)
		{
			global::java.math.RoundingMode __ret = new global::java.math.RoundingMode(valueOf_mid2.CallObject((JObject)null, new object[] { arg0}));
			return __ret;
		}
		
		
	}
}
namespace java.net {
	/// <summary>
	/// Wrapper for java.net.InterfaceAddress. Its members are virtual, so a subclass can override
	/// them.
	/// </summary>
	public class InterfaceAddress : java.lang.Object
	{
		protected InterfaceAddress(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public InterfaceAddress(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/net/InterfaceAddress");
		public static JClass JClass {
			get { return clazz; }
		}
		
		private static readonly JMethod getAddress_mid0 = clazz.GetMethod("getAddress", "()Ljava/net/InetAddress;");
		private static readonly JMethod getBroadcast_mid1 = clazz.GetMethod("getBroadcast", "()Ljava/net/InetAddress;");
		/// <summary>
		/// The S return type is a short, so the wrapper below reads it with CallShort.
		/// </summary>
		private static readonly JMethod getNetworkPrefixLength_mid2 = clazz.GetMethod("getNetworkPrefixLength", "()S");
		private static readonly JMethod equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
		
		public virtual global::java.net.InetAddress getAddress()
		{
			// The returned reference is wrapped in a new InetAddress.
			global::java.net.InetAddress __ret = new global::java.net.InetAddress(getAddress_mid0.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		public virtual global::java.net.InetAddress getBroadcast()
		{
			// Same pattern as getAddress, but through the handle for getBroadcast.
			global::java.net.InetAddress __ret = new global::java.net.InetAddress(getBroadcast_mid1.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		public virtual short getNetworkPrefixLength()
		{
			short __ret = getNetworkPrefixLength_mid2.CallShort((JObject)this, new object[] {  });
			return __ret;
		}
		
		public override bool equals(global::java.lang.Object arg0)
		{
			bool __ret = equals_mid3.CallBoolean((JObject)this, new object[] { arg0});
			return __ret;
		}
		
		public override global::java.lang.String toString()
		{
			global::java.lang.String __ret = new global::java.lang.String(toString_mid4.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		public override int hashCode()
		{
			int __ret = hashCode_mid5.CallInt((JObject)this, new object[] {  });
			return __ret;
		}
		
		
	}
}
namespace java.lang {
	/// <summary>
	/// Wrapper for TypeNotPresentException, which derives from the RuntimeException wrapper.
	/// </summary>
	public class TypeNotPresentException : RuntimeException
	{
		/// <summary>
		/// The argument order, a type name and then a cause, follows the descriptor
		/// (Ljava/lang/String;Ljava/lang/Throwable;)V.
		/// </summary>
		public TypeNotPresentException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor0, new object[] { arg0, arg1})  { }
		protected TypeNotPresentException(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public TypeNotPresentException(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/lang/TypeNotPresentException");
		public static JClass JClass {
			get { return clazz; }
		}
		
		private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
		private static readonly JMethod typeName_mid0 = clazz.GetMethod("typeName", "()Ljava/lang/String;");
		
		public virtual java.lang.String typeName()
		{
			// The Java result is wrapped as a java.lang.String wrapper, not converted to a .NET
			// string.
			java.lang.String __ret = new java.lang.String(typeName_mid0.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		
	}
}
namespace java.lang {
	/// <summary>
	/// Wrapper for VerifyError. It only adds constructors to the LinkageError wrapper.
	/// </summary>
	public class VerifyError : LinkageError
	{
		public VerifyError() : base(ctor0, new object[] {  })  { }
		/// <summary>
		/// Inside namespace java.lang, the unqualified name String resolves to the java.lang.String
		/// wrapper rather than System.String, because namespace members are found before using
		/// directives.
		/// </summary>
		public VerifyError(String arg0) : base(ctor1, new object[] { arg0})  { }
		protected VerifyError(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public VerifyError(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/lang/VerifyError");
		public static JClass JClass {
			get { return clazz; }
		}
		
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		
		
	}
}
namespace java.lang {
	/// <summary>
	/// Wrapper for UnsupportedClassVersionError. Like VerifyError, it only adds a no-argument
	/// constructor and a message constructor.
	/// </summary>
	public class UnsupportedClassVersionError : ClassFormatError
	{
		public UnsupportedClassVersionError() : base(ctor0, new object[] {  })  { }
		public UnsupportedClassVersionError(String arg0) : base(ctor1, new object[] { arg0})  { }
		protected UnsupportedClassVersionError(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public UnsupportedClassVersionError(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/lang/UnsupportedClassVersionError");
		public static JClass JClass {
			get { return clazz; }
		}
		
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		
		
	}
}
namespace java.lang {
	/// <summary>
	/// Implements the SuppressWarnings and Annotation interfaces over a Java object. The class
	/// handle is the SuppressWarnings interface itself, so every method below is resolved on that
	/// interface. Its only constructor takes a JObject, so it can only wrap an annotation instance
	/// that already exists in Java.
	/// </summary>
	public sealed class SuppressWarningsJNIImpl : Object, SuppressWarnings, java.lang.annotation.Annotation
	{
		public SuppressWarningsJNIImpl(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/lang/SuppressWarnings");
		public static JClass JClass {
			get { return clazz; }
		}
		
		/// <summary>
		/// The ()[Ljava/lang/String; descriptor returns an array of strings, which value unpacks
		/// through JObjectArray.
		/// </summary>
		private static readonly JMethod value_mid0 = clazz.GetMethod("value", "()[Ljava/lang/String;");
		private static readonly JMethod equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
		private static readonly JMethod annotationType_mid4 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
		
		public String[] value()
		{
			JObjectArray __jArr = new JObjectArray(value_mid0.CallObject((JObject)this, new object[] {  }));
			// The array's Elements are cast to the java.lang.String wrapper array.
			return (String[])__jArr.Elements;
		}
		
		public bool equals(Object arg0)
		{
			bool __ret = equals_mid1.CallBoolean((JObject)this, new object[] { arg0});
			return __ret;
		}
		
		public String toString()
		{
			String __ret = new String(toString_mid2.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		public int hashCode()
		{
			int __ret = hashCode_mid3.CallInt((JObject)this, new object[] {  });
			return __ret;
		}
		
		public Class annotationType()
		{
			// The returned class reference is wrapped in the java.lang.Class wrapper.
			Class __ret = new Class(annotationType_mid4.CallObject((JObject)this, new object[] {  }));
			return __ret;
		}
		
		
	}
}
namespace java.lang {
	/// <summary>
	/// Wrapper for ThreadDeath, with only a no-argument constructor.
	/// </summary>
	public class ThreadDeath : Error
	{
		public ThreadDeath() : base(ctor0, new object[] {  })  { }
		protected ThreadDeath(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public ThreadDeath(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/lang/ThreadDeath");
		public static JClass JClass {
			get { return clazz; }
		}
		
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
		
		
	}
}
namespace java.lang {
	/// <summary>
	/// Wrapper for java.lang.System. Inside this class, the simple name System means the class
	/// itself, not the .NET namespace. The signatures therefore name their types with global:: so
	/// that lookup starts at the root namespace.
	/// </summary>
	public sealed class System : Object
	{
		protected System(JConstructor ctr, params object[] args) : base(ctr, args) { }
		
		public System(JObject other) : base(other) {}
		
		private static readonly JClass clazz = JClass.ForName("java/lang/System");
		public static JClass JClass {
			get { return clazz; }
		}
		
		/// <summary>
		/// There are twenty-seven static method handles, mid0 to mid26, all resolved during static
		/// initialization. Each one is read by exactly one wrapper below.
		/// </summary>
		private static readonly JMethod exit_mid0 = clazz.GetStaticMethod("exit", "(I)V");
		private static readonly JMethod runFinalization_mid1 = clazz.GetStaticMethod("runFinalization", "()V");
		private static readonly JMethod runFinalizersOnExit_mid2 = clazz.GetStaticMethod("runFinalizersOnExit", "(Z)V");
		private static readonly JMethod setProperty_mid3 = clazz.GetStaticMethod("setProperty", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		private static readonly JMethod getProperty_mid4 = clazz.GetStaticMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/String;");
		/// <summary>
		/// This overload adds a second String, the value returned when the property is absent, and
		/// is resolved by its two-argument descriptor.
		/// </summary>
		private static readonly JMethod getProperty_mid5 = clazz.GetStaticMethod("getProperty", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
		private static readonly JMethod identityHashCode_mid6 = clazz.GetStaticMethod("identityHashCode", "(Ljava/lang/Object;)I");
		/// <summary>
		/// The J return type is a long, read with CallLong. nanoTime below uses the same
		/// descriptor.
		/// </summary>
		private static readonly JMethod currentTimeMillis_mid7 = clazz.GetStaticMethod("currentTimeMillis", "()J");
		private static readonly JMethod nanoTime_mid8 = clazz.GetStaticMethod("nanoTime", "()J");
		/// <summary>
		/// The descriptor takes a source object, a source start, a destination object, a
		/// destination start and a length. The array in arraycopy must keep that order.
		/// </summary>
		private static readonly JMethod arraycopy_mid9 = clazz.GetStaticMethod("arraycopy", "(Ljava/lang/Object;ILjava/lang/Object;II)V");
		private static readonly JMethod getSecurityManager_mid10 = clazz.GetStaticMethod("getSecurityManager", "()Ljava/lang/SecurityManager;");
		private static readonly JMethod load_mid11 = clazz.GetStaticMethod("load", "(Ljava/lang/String;)V");
		private static readonly JMethod loadLibrary_mid12 = clazz.GetStaticMethod("loadLibrary", "(Ljava/lang/String;)V");
		private static readonly JMethod mapLibraryName_mid13 = clazz.GetStaticMethod("mapLibraryName", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly JMethod clearProperty_mid14 = clazz.GetStaticMethod("clearProperty", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly JMethod console_mid15 = clazz.GetStaticMethod("console", "()Ljava/io/Console;");
		private static readonly JMethod gc_mid16 = clazz.GetStaticMethod("gc", "()V");
		private static readonly JMethod getProperties_mid17 = clazz.GetStaticMethod("getProperties", "()Ljava/util/Properties;");
		private static readonly JMethod getenv_mid18 = clazz.GetStaticMethod("getenv", "()Ljava/util/Map;");
		private static readonly JMethod getenv_mid19 = clazz.GetStaticMethod("getenv", "(Ljava/lang/String;)Ljava/lang/String;");
		private static readonly JMethod inheritedChannel_mid20 = clazz.GetStaticMethod("inheritedChannel", "()Ljava/nio/channels/Channel;");
		private static readonly JMethod lineSeparator_mid21 = clazz.GetStaticMethod("lineSeparator", "()Ljava/lang/String;");
		private static readonly JMethod setErr_mid22 = clazz.GetStaticMethod("setErr", "(Ljava/io/PrintStream;)V");
		private static readonly JMethod setIn_mid23 = clazz.GetStaticMethod("setIn", "(Ljava/io/InputStream;)V");
		private static readonly JMethod setOut_mid24 = clazz.GetStaticMethod("setOut", "(Ljava/io/PrintStream;)V");
		private static readonly JMethod setProperties_mid25 = clazz.GetStaticMethod("setProperties", "(Ljava/util/Properties;)V");
		private static readonly JMethod setSecurityManager_mid26 = clazz.GetStaticMethod("setSecurityManager", "(Ljava/lang/SecurityManager;)V");
		
		public static void exit(int arg0)
		{
			exit_mid0.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static void runFinalization()
		{
			runFinalization_mid1.CallVoid((JObject)null, new object[] {  });
		}
		
		public static void runFinalizersOnExit(bool arg0)
		{
			// The bool is boxed into the array to match the Z parameter.
			runFinalizersOnExit_mid2.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static global::java.lang.String setProperty(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			// The key and the value go in that order, matching the (String, String) descriptor,
			// and the Java result is wrapped as a String.
			global::java.lang.String __ret = new global::java.lang.String(setProperty_mid3.CallObject((JObject)null, new object[] { arg0, arg1}));
			return __ret;
		}
		
		public static global::java.lang.String getProperty(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(getProperty_mid4.CallObject((JObject)null, new object[] { arg0}));
			return __ret;
		}
		
		public static global::java.lang.String getProperty(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			global::java.lang.String __ret = new global::java.lang.String(getProperty_mid5.CallObject((JObject)null, new object[] { arg0, arg1}));
			return __ret;
		}
		
		public static int identityHashCode(global::java.lang.Object arg0)
		{
			// The argument is the object to hash; the target stays null because the method is
			// static.
			int __ret = identityHashCode_mid6.CallInt((JObject)null, new object[] { arg0});
			return __ret;
		}
		
		public static long currentTimeMillis()
		{
			long __ret = currentTimeMillis_mid7.CallLong((JObject)null, new object[] {  });
			return __ret;
		}
		
		public static long nanoTime()
		{
			long __ret = nanoTime_mid8.CallLong((JObject)null, new object[] {  });
			return __ret;
		}
		
		public static void arraycopy(global::java.lang.Object arg0, int arg1, global::java.lang.Object arg2, int arg3, int arg4)
		{
			arraycopy_mid9.CallVoid((JObject)null, new object[] { arg0, arg1, arg2, arg3, arg4});
		}
		
		public static global::java.lang.SecurityManager getSecurityManager()
		{
			global::java.lang.SecurityManager __ret = new global::java.lang.SecurityManager(getSecurityManager_mid10.CallObject((JObject)null, new object[] {  }));
			return __ret;
		}
		
		public static void load(global::java.lang.String arg0)
		{
			load_mid11.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static void loadLibrary(global::java.lang.String arg0)
		{
			loadLibrary_mid12.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static global::java.lang.String mapLibraryName(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(mapLibraryName_mid13.CallObject((JObject)null, new object[] { arg0}));
			return __ret;
		}
		
		public static global::java.lang.String clearProperty(global::java.lang.String arg0)
		{
			global::java.lang.String __ret = new global::java.lang.String(clearProperty_mid14.CallObject((JObject)null, new object[] { arg0}));
			return __ret;
		}
		
		public static global::java.io.Console console()
		{
			// The returned reference is wrapped in the java.io.Console wrapper.
			global::java.io.Console __ret = new global::java.io.Console(console_mid15.CallObject((JObject)null, new object[] {  }));
			return __ret;
		}
		
		public static void gc()
		{
			gc_mid16.CallVoid((JObject)null, new object[] {  });
		}
		
		public static global::java.util.Properties getProperties()
		{
			global::java.util.Properties __ret = new global::java.util.Properties(getProperties_mid17.CallObject((JObject)null, new object[] {  }));
			return __ret;
		}
		
		public static global::java.util.Map getenv()
		{
			// Map is an interface, so the result is wrapped in MapJNIImpl and returned as the
			// interface type.
			global::java.util.MapJNIImpl __ret = new global::java.util.MapJNIImpl(getenv_mid18.CallObject((JObject)null, new object[] {  }));
			return __ret;
		}
		
		public static global::java.lang.String getenv(global::java.lang.String arg0)
		{
			// This overload looks up a single variable by name, through its own handle, mid19.
			global::java.lang.String __ret = new global::java.lang.String(getenv_mid19.CallObject((JObject)null, new object[] { arg0}));
			return __ret;
		}
		
		public static global::java.nio.channels.Channel inheritedChannel()
		{
			// Channel is an interface, so the result is wrapped in ChannelJNIImpl, the same way
			// getenv wraps its Map.
			global::java.nio.channels.ChannelJNIImpl __ret = new global::java.nio.channels.ChannelJNIImpl(inheritedChannel_mid20.CallObject((JObject)null, new object[] {  }));
			return __ret;
		}
		
		public static global::java.lang.String lineSeparator()
		{
			global::java.lang.String __ret = new global::java.lang.String(lineSeparator_mid21.CallObject((JObject)null, new object[] {  }));
			return __ret;
		}
		
		public static void setErr(global::java.io.PrintStream arg0)
		{
			// setErr, setIn and setOut each pass their stream wrapper as the only argument of a
			// void static call.
			setErr_mid22.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static void setIn(global::java.io.InputStream arg0)
		{
			setIn_mid23.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static void setOut(global::java.io.PrintStream arg0)
		{
			setOut_mid24.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static void setProperties(global::java.util.Properties arg0)
		{
			// The Properties wrapper is passed as is, to match the (Ljava/util/Properties;)V
			// descriptor.
			setProperties_mid25.CallVoid((JObject)null, new object[] { arg0});
		}
		
		public static void setSecurityManager(global::java.lang.SecurityManager arg0)
		{
			setSecurityManager_mid26.CallVoid((JObject)null, new object[] { arg0});
		}
		
		
	}
}
