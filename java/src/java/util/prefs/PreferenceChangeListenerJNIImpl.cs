/*
 * Wraps a Java object that implements PreferenceChangeListener, so C# code can hold it as that
 * interface and invoke it.
 */
namespace java.util.prefs {
 using System;
 using System.CodeDom.Compiler;
 using Caffeine.Jni;
 
 public sealed class PreferenceChangeListenerJNIImpl : java.lang.Object, PreferenceChangeListener, EventListener {
  private static readonly JClass clazz = JClass.ForName("java/util/prefs/PreferenceChangeListener");
  private static readonly JMethod preferenceChange_mid0 = clazz.GetMethod("preferenceChange", "(Ljava/util/prefs/PreferenceChangeEvent;)V");
  
  public PreferenceChangeListenerJNIImpl(JObject other): base(other) {}
  public static JClass JClass { get { return clazz; } }
 
  public void preferenceChange(PreferenceChangeEvent arg0) {
   // The event is forwarded to the Java listener's preferenceChange method, and nothing else
   // happens on this side.
   preferenceChange_mid0.CallVoid(this, arg0);
  }
 }
}
