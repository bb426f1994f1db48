/*
 * Exposes the static helpers of java.lang.reflect.Array to C#; they read, write, size and create
 * Java arrays of any element type. The static constructor resolves one handle per Java method by
 * name and JNI descriptor. Every public method calls its handle with a null target, because all
 * methods here are static. The array always travels as a plain Object and the C# side does no
 * checks; the Java methods reject non-arrays and out-of-range indexes.
 */
using System;
namespace java.lang.reflect {
	public sealed class Array : Object {
/// <summary>
/// Class handle used for every lookup and returned by the JClass property.
/// </summary>
private static readonly Caffeine.Jni.JClass clazz;

/// <summary>
/// get and set box elements as Object, while each typed pair matches the Java primitive in its
/// descriptor.
/// </summary>
private static readonly Caffeine.Jni.JMethod get_mid0;
private static readonly Caffeine.Jni.JMethod getLength_mid1;
private static readonly Caffeine.Jni.JMethod getBoolean_mid2;
private static readonly Caffeine.Jni.JMethod getByte_mid3;
private static readonly Caffeine.Jni.JMethod getShort_mid4;
private static readonly Caffeine.Jni.JMethod getChar_mid5;
private static readonly Caffeine.Jni.JMethod getInt_mid6;
private static readonly Caffeine.Jni.JMethod getLong_mid7;
private static readonly Caffeine.Jni.JMethod getFloat_mid8;
private static readonly Caffeine.Jni.JMethod getDouble_mid9;
private static readonly Caffeine.Jni.JMethod newInstance_mid10;
private static readonly Caffeine.Jni.JMethod newInstance_mid11;
private static readonly Caffeine.Jni.JMethod set_mid12;
private static readonly Caffeine.Jni.JMethod setBoolean_mid13;
private static readonly Caffeine.Jni.JMethod setByte_mid14;
private static readonly Caffeine.Jni.JMethod setChar_mid15;
private static readonly Caffeine.Jni.JMethod setDouble_mid16;
private static readonly Caffeine.Jni.JMethod setFloat_mid17;
private static readonly Caffeine.Jni.JMethod setInt_mid18;
private static readonly Caffeine.Jni.JMethod setLong_mid19;
private static readonly Caffeine.Jni.JMethod setShort_mid20;

/// <summary>
/// clazz is assigned before any lookup because each lookup goes through it.
/// </summary>
static Array () {
clazz = Caffeine.Jni.JClass.ForName("java/lang/reflect/Array");
get_mid0  = clazz.GetStaticMethod("get", "(Ljava/lang/Object;I)Ljava/lang/Object;");
getLength_mid1  = clazz.GetStaticMethod("getLength", "(Ljava/lang/Object;)I");
getBoolean_mid2  = clazz.GetStaticMethod("getBoolean", "(Ljava/lang/Object;I)Z");
getByte_mid3  = clazz.GetStaticMethod("getByte", "(Ljava/lang/Object;I)B");
getShort_mid4  = clazz.GetStaticMethod("getShort", "(Ljava/lang/Object;I)S");
getChar_mid5  = clazz.GetStaticMethod("getChar", "(Ljava/lang/Object;I)C");
getInt_mid6  = clazz.GetStaticMethod("getInt", "(Ljava/lang/Object;I)I");
getLong_mid7  = clazz.GetStaticMethod("getLong", "(Ljava/lang/Object;I)J");
getFloat_mid8  = clazz.GetStaticMethod("getFloat", "(Ljava/lang/Object;I)F");
getDouble_mid9  = clazz.GetStaticMethod("getDouble", "(Ljava/lang/Object;I)D");
newInstance_mid10  = clazz.GetStaticMethod("newInstance", "(Ljava/lang/Class;I)Ljava/lang/Object;");
newInstance_mid11  = clazz.GetStaticMethod("newInstance", "(Ljava/lang/Class;[I)Ljava/lang/Object;");
set_mid12  = clazz.GetStaticMethod("set", "(Ljava/lang/Object;ILjava/lang/Object;)V");
setBoolean_mid13  = clazz.GetStaticMethod("setBoolean", "(Ljava/lang/Object;IZ)V");
setByte_mid14  = clazz.GetStaticMethod("setByte", "(Ljava/lang/Object;IB)V");
setChar_mid15  = clazz.GetStaticMethod("setChar", "(Ljava/lang/Object;IC)V");
setDouble_mid16  = clazz.GetStaticMethod("setDouble", "(Ljava/lang/Object;ID)V");
setFloat_mid17  = clazz.GetStaticMethod("setFloat", "(Ljava/lang/Object;IF)V");
setInt_mid18  = clazz.GetStaticMethod("setInt", "(Ljava/lang/Object;II)V");
setLong_mid19  = clazz.GetStaticMethod("setLong", "(Ljava/lang/Object;IJ)V");
setShort_mid20  = clazz.GetStaticMethod("setShort", "(Ljava/lang/Object;IS)V");
}

protected Array (Caffeine.Jni.JConstructor ctr, params object[] args) 
: base(ctr, args) {}
/// <summary>
/// Wraps an existing Java object reference.
/// </summary>
public Array (Caffeine.Jni.JObject other) 
: base (other) {}

public static Caffeine.Jni.JClass JClass { 
get {
return  clazz;
}
}

/// <summary>
/// Returns element arg1 of array arg0; a primitive element such as int 7 comes back boxed as a Java
/// Integer inside the Object wrapper.
/// </summary>
public static Object get ( Object arg0, int arg1 ) {
Object __ret =
new Object(get_mid0.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
/// <summary>
/// Gives the element count, e.g. 3 for a three-element array, which bounds every index passed to
/// the other methods.
/// </summary>
public static int getLength ( Object arg0 ) {
int __ret =
getLength_mid1.CallInt((Caffeine.Jni.JObject) null, arg0);
return __ret;
}
/// <summary>
/// Typed getters allow Java widening only, so getLong works on an int[] but getInt on a long[]
/// fails.
/// </summary>
public static bool getBoolean ( Object arg0, int arg1 ) {
bool __ret =
getBoolean_mid2.CallBoolean((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static sbyte getByte ( Object arg0, int arg1 ) {
sbyte __ret =
getByte_mid3.CallByte((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static short getShort ( Object arg0, int arg1 ) {
short __ret =
getShort_mid4.CallShort((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
/// <summary>
/// Returns the 16-bit UTF-16 unit stored in a Java char array.
/// </summary>
public static char getChar ( Object arg0, int arg1 ) {
char __ret =
getChar_mid5.CallChar((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static int getInt ( Object arg0, int arg1 ) {
int __ret =
getInt_mid6.CallInt((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static long getLong ( Object arg0, int arg1 ) {
long __ret =
getLong_mid7.CallLong((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static float getFloat ( Object arg0, int arg1 ) {
float __ret =
getFloat_mid8.CallFloat((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
public static double getDouble ( Object arg0, int arg1 ) {
double __ret =
getDouble_mid9.CallDouble((Caffeine.Jni.JObject) null, arg0, arg1);
return __ret;
}
/// <summary>
/// Creates a one-dimensional array of component type arg0 with length arg1; a negative length fails
/// in Java.
/// </summary>
public static Object newInstance ( Class arg0, int arg1 ) {
Object __ret =
new Object(newInstance_mid10.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
/// <summary>
/// Creates nested arrays, one per dimension: {2, 3} yields 2 arrays of 3 elements each.
/// </summary>
public static Object newInstance ( Class arg0, int[] arg1 ) {
Object __ret =
new Object(newInstance_mid11.CallObject((Caffeine.Jni.JObject) null, arg0, arg1));
return __ret;
}
/// <summary>
/// For primitive arrays Java unboxes arg2 first, so a Java Integer holding 4 stored into an int[]
/// becomes 4.
/// </summary>
public static void set ( Object arg0, int arg1, Object arg2 ) {
set_mid12.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setBoolean ( Object arg0, int arg1, bool arg2 ) {
setBoolean_mid13.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setByte ( Object arg0, int arg1, byte arg2 ) {
setByte_mid14.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setChar ( Object arg0, int arg1, char arg2 ) {
setChar_mid15.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setDouble ( Object arg0, int arg1, double arg2 ) {
setDouble_mid16.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setFloat ( Object arg0, int arg1, float arg2 ) {
setFloat_mid17.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
/// <summary>
/// Typed setters also widen: setInt works on a long[] but fails on a short[].
/// </summary>
public static void setInt ( Object arg0, int arg1, int arg2 ) {
setInt_mid18.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setLong ( Object arg0, int arg1, long arg2 ) {
setLong_mid19.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
public static void setShort ( Object arg0, int arg1, short arg2 ) {
setShort_mid20.CallVoid((Caffeine.Jni.JObject) null, arg0, arg1, arg2);
}
	} // class Array
} // namespace java.lang.reflect
