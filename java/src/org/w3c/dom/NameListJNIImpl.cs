/*
 * Exposes a Java org.w3c.dom.NameList to C# through JNI. The static constructor looks up the Java
 * interface and its five methods once. Each instance method then calls its stored method handle on
 * the wrapped Java object. Int and bool results come back directly, and string results are wrapped
 * in java.lang.String.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom{
public sealed class NameListJNIImpl:java.lang.Object,NameList{
public static Caffeine.Jni.JClass JClass{
get{return clazz;}
}public NameListJNIImpl(Caffeine.Jni.JObject other):base(other){}
private static readonly Caffeine.Jni.JClass clazz;
private static readonly Caffeine.Jni.JMethod getLength_mid0;
private static readonly Caffeine.Jni.JMethod getName_mid1;
private static readonly Caffeine.Jni.JMethod contains_mid2;
private static readonly Caffeine.Jni.JMethod getNamespaceURI_mid3;
private static readonly Caffeine.Jni.JMethod containsNS_mid4;
/// <summary>
/// Runs once before the type is first used. In JNI descriptors such as (I)Ljava/lang/String; the
/// int index is in the parentheses and the String return type follows them.
/// </summary>
static NameListJNIImpl(){
clazz=Caffeine.Jni.JClass.ForName("org/w3c/dom/NameList");
getLength_mid0=clazz.GetMethod("getLength","()I");
getName_mid1=clazz.GetMethod("getName","(I)Ljava/lang/String;");
contains_mid2=clazz.GetMethod("contains","(Ljava/lang/String;)Z");
getNamespaceURI_mid3=clazz.GetMethod("getNamespaceURI","(I)Ljava/lang/String;");
containsNS_mid4=clazz.GetMethod("containsNS","(Ljava/lang/String;Ljava/lang/String;)Z");
}
public int getLength(){
return getLength_mid0.CallInt(this);
}
public java.lang.String getName(int arg0){
return new java.lang.String(getName_mid1.CallObject(this,(object)arg0));
}
public bool contains(java.lang.String arg0){
return contains_mid2.CallBoolean(this,(object)arg0);
}
public java.lang.String getNamespaceURI(int arg0){
return new java.lang.String(getNamespaceURI_mid3.CallObject(this,(object)arg0));
}
public bool containsNS(java.lang.String arg0,java.lang.String arg1){
return containsNS_mid4.CallBoolean(this,arg0,arg1);
}
}}
