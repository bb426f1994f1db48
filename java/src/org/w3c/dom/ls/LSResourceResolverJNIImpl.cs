/*
 * Forwards a C# resolveResource call to a Java org.w3c.dom.ls.LSResourceResolver over JNI and
 * wraps the returned Java LSInput in LSInputJNIImpl.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom.ls{
public sealed class LSResourceResolverJNIImpl:java.lang.Object,LSResourceResolver{
public static Caffeine.Jni.JClass JClass{
get{return clazz;}
}public LSResourceResolverJNIImpl(Caffeine.Jni.JObject other):base(other){}
private static readonly Caffeine.Jni.JClass clazz;
private static readonly Caffeine.Jni.JMethod resolveResource_mid0;
static LSResourceResolverJNIImpl(){
clazz=Caffeine.Jni.JClass.ForName("org/w3c/dom/ls/LSResourceResolver");
resolveResource_mid0=clazz.GetMethod("resolveResource","(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Lorg/w3c/dom/ls/LSInput;");
}
/// <summary>
/// Per DOM Load and Save, the five strings are the type, namespace URI, public ID, system ID and
/// base URI, passed through in that order.
/// </summary>
public LSInput resolveResource(java.lang.String arg0,java.lang.String arg1,java.lang.String arg2,java.lang.String arg3,java.lang.String arg4){
return new LSInputJNIImpl(resolveResource_mid0.CallObject(this,arg0,arg1,arg2,arg3,arg4));
}
}}
