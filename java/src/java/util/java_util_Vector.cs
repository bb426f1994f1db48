/*
 * Exposes Java's java.util Vector, Stack, Set and RandomAccessSubList to C# as proxy classes whose
 * instance methods forward over JNI to a Java object. Each class resolves its Java class and the
 * method IDs it needs once, in its static constructor, by name plus JNI type descriptor. It keeps
 * them in static readonly fields shared by all instances. Instance methods pass `this` as the
 * receiver to the matching JMethod call, choosing CallInt, CallBoolean, CallVoid or CallObject
 * from the descriptor's return type. Any returned object reference is wrapped in a C# proxy such
 * as java.lang.Object, java.lang.String, ListJNIImpl or IteratorJNIImpl. Constructors either ask
 * Java to build a new object through a JConstructor or take the reference of another proxy.
 */
using System;
using System.Collections;
using System.Reflection;
using Caffeine.Jni;
using java.io;
using java.lang;
using java.util;
using Boolean = System.Boolean;
using Double = System.Double;
using Exception = System.Exception;
using Int16 = System.Int16;
using Int32 = System.Int32;
using Int64 = System.Int64;
using SByte = System.SByte;
using Single = System.Single;

namespace java.util
{
  /// <summary>
  /// Proxy for a Java java.util.Vector. One instance can be used as List, Collection and the other
  /// listed Java interfaces, and each operation runs on the Java object.
  /// </summary>
  public class Vector : AbstractList, List, Collection, java.lang.Iterable, RandomAccess, java.lang.Cloneable, java.io.Serializable
  {
    /// <summary>
    /// Hides the inherited static JClass so that Vector.JClass gives java/util/Vector rather than
    /// an ancestor's class.
    /// </summary>
    static new public JClass JClass
    {
      get { return clazz; }
    }

    /// <summary>
    /// Set first in the static constructor; every JConstructor and JMethod below is looked up on
    /// it.
    /// </summary>
    private static readonly JClass clazz;
    /// <summary>
    /// The four constructor handles differ only by descriptor: ctor0 takes a Collection, ctor1
    /// nothing, ctor2 one int and ctor3 two ints. They match the four public constructors that hand
    /// them to the base.
    /// </summary>
    new private static readonly JConstructor ctor0;
    private static readonly JConstructor ctor1;
    private static readonly JConstructor ctor2;
    private static readonly JConstructor ctor3;
    private static readonly JMethod clone_mid0;
    private static readonly JMethod indexOf_mid1;
    private static readonly JMethod lastIndexOf_mid2;
    private static readonly JMethod addElement_mid3;
    private static readonly JMethod elementAt_mid4;
    private static readonly JMethod elements_mid5;
    private static readonly JMethod capacity_mid6;
    private static readonly JMethod ensureCapacity_mid7;
    private static readonly JMethod trimToSize_mid8;
    private static readonly JMethod copyInto_mid9;
    private static readonly JMethod firstElement_mid10;
    private static readonly JMethod insertElementAt_mid11;
    private static readonly JMethod lastElement_mid12;
    private static readonly JMethod removeAllElements_mid13;
    private static readonly JMethod removeElement_mid14;
    private static readonly JMethod removeElementAt_mid15;
    private static readonly JMethod setElementAt_mid16;
    private static readonly JMethod setSize_mid17;
    private static readonly JMethod add_mid18;
    private static readonly JMethod add_mid19;
    private static readonly JMethod remove_mid20;
    private static readonly JMethod remove_mid21;
    private static readonly JMethod get_mid22;
    private static readonly JMethod equals_mid23;
    private static readonly JMethod toString_mid24;
    private static readonly JMethod hashCode_mid25;
    private static readonly JMethod indexOf_mid26;
    private static readonly JMethod clear_mid27;
    private static readonly JMethod contains_mid28;
    private static readonly JMethod isEmpty_mid29;
    private static readonly JMethod lastIndexOf_mid30;
    private static readonly JMethod size_mid31;
    private static readonly JMethod subList_mid32;
    private static readonly JMethod toArray_mid33;
    private static readonly JMethod toArray_mid34;
    private static readonly JMethod addAll_mid35;
    private static readonly JMethod addAll_mid36;
    private static readonly JMethod iterator_mid37;
    private static readonly JMethod set_mid38;
    private static readonly JMethod containsAll_mid39;
    private static readonly JMethod listIterator_mid40;
    private static readonly JMethod listIterator_mid41;
    private static readonly JMethod removeAll_mid42;
    private static readonly JMethod retainAll_mid43;

    static Vector()
    {
      clazz = JClass.ForName("java/util/Vector");
      ctor0 = clazz.GetConstructor("(Ljava/util/Collection;)V");
      ctor1 = clazz.GetConstructor("()V");
      ctor2 = clazz.GetConstructor("(I)V");
      // (II)V describes a constructor with two int arguments and no return value, used by
      // Vector(int, int).
      ctor3 = clazz.GetConstructor("(II)V");
      clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
      indexOf_mid1 = clazz.GetMethod("indexOf", "(Ljava/lang/Object;I)I");
      lastIndexOf_mid2 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/Object;I)I");
      addElement_mid3 = clazz.GetMethod("addElement", "(Ljava/lang/Object;)V");
      elementAt_mid4 = clazz.GetMethod("elementAt", "(I)Ljava/lang/Object;");
      elements_mid5 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
      capacity_mid6 = clazz.GetMethod("capacity", "()I");
      ensureCapacity_mid7 = clazz.GetMethod("ensureCapacity", "(I)V");
      trimToSize_mid8 = clazz.GetMethod("trimToSize", "()V");
      copyInto_mid9 = clazz.GetMethod("copyInto", "([Ljava/lang/Object;)V");
      firstElement_mid10 = clazz.GetMethod("firstElement", "()Ljava/lang/Object;");
      insertElementAt_mid11 = clazz.GetMethod("insertElementAt", "(Ljava/lang/Object;I)V");
      lastElement_mid12 = clazz.GetMethod("lastElement", "()Ljava/lang/Object;");
      removeAllElements_mid13 = clazz.GetMethod("removeAllElements", "()V");
      removeElement_mid14 = clazz.GetMethod("removeElement", "(Ljava/lang/Object;)Z");
      removeElementAt_mid15 = clazz.GetMethod("removeElementAt", "(I)V");
      setElementAt_mid16 = clazz.GetMethod("setElementAt", "(Ljava/lang/Object;I)V");
      setSize_mid17 = clazz.GetMethod("setSize", "(I)V");
      add_mid18 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
      // add(int, Object) returns void (V) while add(Object) above returns boolean (Z), which is
      // why one wrapper uses CallVoid and the other CallBoolean.
      add_mid19 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
      remove_mid20 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
      // remove(int) returns the removed element as an object, whereas remove(Object) returns a
      // boolean; the two C# overloads follow the same split.
      remove_mid21 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
      get_mid22 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
      equals_mid23 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      toString_mid24 = clazz.GetMethod("toString", "()Ljava/lang/String;");
      hashCode_mid25 = clazz.GetMethod("hashCode", "()I");
      indexOf_mid26 = clazz.GetMethod("indexOf", "(Ljava/lang/Object;)I");
      clear_mid27 = clazz.GetMethod("clear", "()V");
      contains_mid28 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
      isEmpty_mid29 = clazz.GetMethod("isEmpty", "()Z");
      lastIndexOf_mid30 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/Object;)I");
      size_mid31 = clazz.GetMethod("size", "()I");
      subList_mid32 = clazz.GetMethod("subList", "(II)Ljava/util/List;");
      toArray_mid33 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
      toArray_mid34 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
      addAll_mid35 = clazz.GetMethod("addAll", "(ILjava/util/Collection;)Z");
      addAll_mid36 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
      iterator_mid37 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
      set_mid38 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
      containsAll_mid39 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
      listIterator_mid40 = clazz.GetMethod("listIterator", "()Ljava/util/ListIterator;");
      listIterator_mid41 = clazz.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
      removeAll_mid42 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
      retainAll_mid43 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
    }

    /// <summary>
    /// Builds a new Java Vector through the (Collection) constructor, passing the collection proxy
    /// as its single argument.
    /// </summary>
    public Vector(Collection arg0)
      : base(ctor0, arg0) { }

    public Vector()
      : base(ctor1) { }

    public Vector(int arg0)
      : base(ctor2, arg0) { }

    public Vector(int arg0, int arg1)
      : base(ctor3, arg0, arg1) { }

    /// <summary>
    /// Lets subclasses such as Stack supply their own constructor handle and arguments, so the Java
    /// object belongs to the subclass's Java class, not java/util/Vector.
    /// </summary>
    protected Vector(JConstructor ctr, params object[] args)
      : base(ctr, args) { }

    /// <summary>
    /// Takes the reference held by another proxy instead of calling any constructor handle.
    /// </summary>
    public Vector(JObject other)
      : base(other) { }

    /// <summary>
    /// The clone comes back as a general java.lang.Object proxy. A caller that needs Vector methods
    /// on it must wrap it again.
    /// </summary>
    public virtual java.lang.Object clone()
    {
      return (new java.lang.Object(clone_mid0.CallObject(this)));
    }

    public virtual int indexOf(java.lang.Object arg0, int arg1)
    {
      return indexOf_mid1.CallInt(this, arg0, arg1);
    }

    public virtual int lastIndexOf(java.lang.Object arg0, int arg1)
    {
      return lastIndexOf_mid2.CallInt(this, arg0, arg1);
    }

    public virtual void addElement(java.lang.Object arg0)
    {
      addElement_mid3.CallVoid(this, arg0);
    }

    public virtual java.lang.Object elementAt(int arg0)
    {
      return (new java.lang.Object(elementAt_mid4.CallObject(this, arg0)));
    }

    /// <summary>
    /// Wraps the returned Java Enumeration in EnumerationJNIImpl so it can be used through the
    /// Enumeration interface.
    /// </summary>
    public virtual Enumeration elements()
    {
      return (new EnumerationJNIImpl(elements_mid5.CallObject(this)));
    }

    public virtual int capacity()
    {
      return capacity_mid6.CallInt(this);
    }

    public virtual void ensureCapacity(int arg0)
    {
      ensureCapacity_mid7.CallVoid(this, arg0);
    }

    public virtual void trimToSize()
    {
      trimToSize_mid8.CallVoid(this);
    }

    public virtual void copyInto(java.lang.Object[] arg0)
    {
      copyInto_mid9.CallVoid(this, arg0);
    }

    public virtual java.lang.Object firstElement()
    {
      return (new java.lang.Object(firstElement_mid10.CallObject(this)));
    }

    public virtual void insertElementAt(java.lang.Object arg0, int arg1)
    {
      insertElementAt_mid11.CallVoid(this, arg0, arg1);
    }

    public virtual java.lang.Object lastElement()
    {
      return (new java.lang.Object(lastElement_mid12.CallObject(this)));
    }

    public virtual void removeAllElements()
    {
      removeAllElements_mid13.CallVoid(this);
    }

    public virtual bool removeElement(java.lang.Object arg0)
    {
      return removeElement_mid14.CallBoolean(this, arg0);
    }

    public virtual void removeElementAt(int arg0)
    {
      removeElementAt_mid15.CallVoid(this, arg0);
    }

    public virtual void setElementAt(java.lang.Object arg0, int arg1)
    {
      setElementAt_mid16.CallVoid(this, arg0, arg1);
    }

    public virtual void setSize(int arg0)
    {
      setSize_mid17.CallVoid(this, arg0);
    }

    /// <summary>
    /// Overrides the AbstractList member so the call reaches the Java Vector's own add through
    /// add_mid18.
    /// </summary>
    public override bool add(java.lang.Object arg0)
    {
      return add_mid18.CallBoolean(this, arg0);
    }

    public override void add(int arg0, java.lang.Object arg1)
    {
      add_mid19.CallVoid(this, arg0, arg1);
    }

    public override bool remove(java.lang.Object arg0)
    {
      return remove_mid20.CallBoolean(this, arg0);
    }

    /// <summary>
    /// Index overload: the int goes straight to Java and the removed element returns as a new
    /// java.lang.Object proxy.
    /// </summary>
    public override java.lang.Object remove(int arg0)
    {
      return (new java.lang.Object(remove_mid21.CallObject(this, arg0)));
    }

    public override java.lang.Object get(int arg0)
    {
      return (new java.lang.Object(get_mid22.CallObject(this, arg0)));
    }

    public override bool equals(java.lang.Object arg0)
    {
      return equals_mid23.CallBoolean(this, arg0);
    }

    /// <summary>
    /// The returned Java string reference is wrapped in java.lang.String rather than the general
    /// Object proxy.
    /// </summary>
    public override java.lang.String toString()
    {
      return (new java.lang.String(toString_mid24.CallObject(this)));
    }

    public override int hashCode()
    {
      return hashCode_mid25.CallInt(this);
    }

    public override int indexOf(java.lang.Object arg0)
    {
      return indexOf_mid26.CallInt(this, arg0);
    }

    public override void clear()
    {
      clear_mid27.CallVoid(this);
    }

    public override bool contains(java.lang.Object arg0)
    {
      return contains_mid28.CallBoolean(this, arg0);
    }

    public override bool isEmpty()
    {
      return isEmpty_mid29.CallBoolean(this);
    }

    public override int lastIndexOf(java.lang.Object arg0)
    {
      return lastIndexOf_mid30.CallInt(this, arg0);
    }

    public override int size()
    {
      return size_mid31.CallInt(this);
    }

    /// <summary>
    /// The Java sub-list comes back wrapped as a List through ListJNIImpl.
    /// </summary>
    public override List subList(int arg0, int arg1)
    {
      return (new ListJNIImpl(subList_mid32.CallObject(this, arg0, arg1)));
    }

    /// <summary>
    /// The returned Java array is read through JObjectArray, and its Elements are cast to
    /// java.lang.Object[] for the caller.
    /// </summary>
    public override java.lang.Object[] toArray()
    {
      return ((java.lang.Object[])(new JObjectArray(toArray_mid33.CallObject(this)).Elements));
    }

    /// <summary>
    /// The array is put inside a one-element object[] so it reaches Java as one argument. A bare
    /// java.lang.Object[] converts to object[] by array covariance and would be taken as the whole
    /// argument list. The result is unwrapped the same way as in toArray().
    /// </summary>
    public override java.lang.Object[] toArray(java.lang.Object[] arg0)
    {
      return ((java.lang.Object[])(new JObjectArray(toArray_mid34.CallObject(this, new object[] { arg0 })).Elements));
    }

    public override bool addAll(int arg0, Collection arg1)
    {
      return addAll_mid35.CallBoolean(this, arg0, arg1);
    }

    public override bool addAll(Collection arg0)
    {
      return addAll_mid36.CallBoolean(this, arg0);
    }

    /// <summary>
    /// Wraps the Java iterator in IteratorJNIImpl, so each step of iteration is a further JNI call
    /// on that proxy.
    /// </summary>
    public override Iterator iterator()
    {
      return (new IteratorJNIImpl(iterator_mid37.CallObject(this)));
    }

    public override java.lang.Object set(int arg0, java.lang.Object arg1)
    {
      return (new java.lang.Object(set_mid38.CallObject(this, arg0, arg1)));
    }

    public override bool containsAll(Collection arg0)
    {
      return containsAll_mid39.CallBoolean(this, arg0);
    }

    public override ListIterator listIterator()
    {
      return (new ListIteratorJNIImpl(listIterator_mid40.CallObject(this)));
    }

    /// <summary>
    /// The int gives the starting position of the returned ListIterator. The descriptor
    /// (I)Ljava/util/ListIterator; separates this overload from the no-argument form above.
    /// </summary>
    public override ListIterator listIterator(int arg0)
    {
      return (new ListIteratorJNIImpl(listIterator_mid41.CallObject(this, arg0)));
    }

    public override bool removeAll(Collection arg0)
    {
      return removeAll_mid42.CallBoolean(this, arg0);
    }

    public override bool retainAll(Collection arg0)
    {
      return retainAll_mid43.CallBoolean(this, arg0);
    }

  }  // Vector

  /// <summary>
  /// Proxy for java/util/Stack that inherits every Vector wrapper and adds the stack operations.
  /// Its Java object is created with java/util/Stack's own constructor, so Vector methods called on
  /// it act on that Stack.
  /// </summary>
  public class Stack : Vector
  {
    /// <summary>
    /// Returns java/util/Stack, hiding Vector.JClass.
    /// </summary>
    static new public JClass JClass
    {
      get { return clazz; }
    }

    private static readonly JClass clazz;
    /// <summary>
    /// Shadows Vector's handle of the same name. This one belongs to java/util/Stack and has
    /// descriptor ()V, the only Java constructor this proxy binds.
    /// </summary>
    new private static readonly JConstructor ctor0;
    private static readonly JMethod pop_mid0;
    private static readonly JMethod push_mid1;
    private static readonly JMethod empty_mid2;
    private static readonly JMethod peek_mid3;
    private static readonly JMethod search_mid4;

    /// <summary>
    /// Looks up only the five Stack-specific methods. Inherited calls use Vector's handles, taken
    /// from java/util/Vector, with this Stack object as receiver.
    /// </summary>
    static Stack()
    {
      clazz = JClass.ForName("java/util/Stack");
      ctor0 = clazz.GetConstructor("()V");
      pop_mid0 = clazz.GetMethod("pop", "()Ljava/lang/Object;");
      push_mid1 = clazz.GetMethod("push", "(Ljava/lang/Object;)Ljava/lang/Object;");
      empty_mid2 = clazz.GetMethod("empty", "()Z");
      peek_mid3 = clazz.GetMethod("peek", "()Ljava/lang/Object;");
      search_mid4 = clazz.GetMethod("search", "(Ljava/lang/Object;)I");
    }

    /// <summary>
    /// Sends Stack's ()V handle with no arguments through Vector's protected constructor.
    /// </summary>
    public Stack()
      : base(ctor0) { }

    protected Stack(JConstructor ctr, params object[] args)
      : base(ctr, args) { }

    public Stack(JObject other)
      : base(other) { }

    /// <summary>
    /// Returns the removed top element as a new java.lang.Object proxy.
    /// </summary>
    public virtual java.lang.Object pop()
    {
      return (new java.lang.Object(pop_mid0.CallObject(this)));
    }

    /// <summary>
    /// push returns the pushed item as an object, descriptor
    /// (Ljava/lang/Object;)Ljava/lang/Object;. The wrapper therefore hands back a new proxy rather
    /// than arg0 itself.
    /// </summary>
    public virtual java.lang.Object push(java.lang.Object arg0)
    {
      return (new java.lang.Object(push_mid1.CallObject(this, arg0)));
    }

    public virtual bool empty()
    {
      return empty_mid2.CallBoolean(this);
    }

    public virtual java.lang.Object peek()
    {
      return (new java.lang.Object(peek_mid3.CallObject(this)));
    }

    /// <summary>
    /// The int comes straight from Java's Stack.search, which counts from the top starting at 1 and
    /// gives -1 when the object is absent.
    /// </summary>
    public virtual int search(java.lang.Object arg0)
    {
      return search_mid4.CallInt(this, arg0);
    }

  }  // Stack

  /// <summary>
  /// Proxy for any Java object that implements java.util.Set. It binds to the interface, and JNI
  /// method IDs taken from an interface dispatch to whichever concrete class the wrapped reference
  /// has.
  /// </summary>
  public sealed class SetJNIImpl : java.lang.Object, Set, Collection, java.lang.Iterable
  {
    static public JClass JClass
    {
      get { return clazz; }
    }

    private static readonly JClass clazz;
    private static readonly JMethod add_mid0;
    private static readonly JMethod remove_mid1;
    private static readonly JMethod equals_mid2;
    private static readonly JMethod hashCode_mid3;
    private static readonly JMethod clear_mid4;
    private static readonly JMethod contains_mid5;
    private static readonly JMethod isEmpty_mid6;
    private static readonly JMethod size_mid7;
    private static readonly JMethod toArray_mid8;
    private static readonly JMethod toArray_mid9;
    private static readonly JMethod addAll_mid10;
    private static readonly JMethod iterator_mid11;
    private static readonly JMethod containsAll_mid12;
    private static readonly JMethod removeAll_mid13;
    private static readonly JMethod retainAll_mid14;

    static SetJNIImpl()
    {
      clazz = JClass.ForName("java/util/Set");
      add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
      remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
      equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
      hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
      clear_mid4 = clazz.GetMethod("clear", "()V");
      contains_mid5 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
      isEmpty_mid6 = clazz.GetMethod("isEmpty", "()Z");
      size_mid7 = clazz.GetMethod("size", "()I");
      toArray_mid8 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
      toArray_mid9 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
      addAll_mid10 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
      iterator_mid11 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
      containsAll_mid12 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
      removeAll_mid13 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
      retainAll_mid14 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
    }

    /// <summary>
    /// The only constructor, so this proxy never creates a set; it wraps a reference that already
    /// exists, such as one returned by a Java method.
    /// </summary>
    public SetJNIImpl(JObject other)
      : base(other) { }

    public bool add(java.lang.Object arg0)
    {
      return add_mid0.CallBoolean(this, arg0);
    }

    public bool remove(java.lang.Object arg0)
    {
      return remove_mid1.CallBoolean(this, arg0);
    }

    public bool equals(java.lang.Object arg0)
    {
      return equals_mid2.CallBoolean(this, arg0);
    }

    public int hashCode()
    {
      return hashCode_mid3.CallInt(this);
    }

    public void clear()
    {
      clear_mid4.CallVoid(this);
    }

    public bool contains(java.lang.Object arg0)
    {
      return contains_mid5.CallBoolean(this, arg0);
    }

    public bool isEmpty()
    {
      return isEmpty_mid6.CallBoolean(this);
    }

    public int size()
    {
      return size_mid7.CallInt(this);
    }

    /// <summary>
    /// Unwraps the returned array through JObjectArray, as Vector.toArray() does.
    /// </summary>
    public java.lang.Object[] toArray()
    {
      return ((java.lang.Object[])(new JObjectArray(toArray_mid8.CallObject(this)).Elements));
    }

    /// <summary>
    /// The one-element object[] keeps the array as a single argument, for the same reason as in
    /// Vector.toArray(Object[]).
    /// </summary>
    public java.lang.Object[] toArray(java.lang.Object[] arg0)
    {
      return ((java.lang.Object[])(new JObjectArray(toArray_mid9.CallObject(this, new object[] { arg0 })).Elements));
    }

    public bool addAll(Collection arg0)
    {
      return addAll_mid10.CallBoolean(this, arg0);
    }

    public Iterator iterator()
    {
      return (new IteratorJNIImpl(iterator_mid11.CallObject(this)));
    }

    public bool containsAll(Collection arg0)
    {
      return containsAll_mid12.CallBoolean(this, arg0);
    }

    public bool removeAll(Collection arg0)
    {
      return removeAll_mid13.CallBoolean(this, arg0);
    }

    public bool retainAll(Collection arg0)
    {
      return retainAll_mid14.CallBoolean(this, arg0);
    }

  }  // SetJNIImpl

}  // java.util

namespace java.util
{
  /// <summary>
  /// Proxy for java/util/RandomAccessSubList that also marks itself RandomAccess. It keeps the
  /// SubList wrappers and replaces only subList with a handle from its own Java class.
  /// </summary>
  internal class RandomAccessSubList : SubList, RandomAccess
  {
    static new public JClass JClass
    {
      get { return clazz; }
    }

    private static readonly JClass clazz;
    private static readonly JMethod subList_mid0;

    static RandomAccessSubList()
    {
      // Only subList is looked up on this class.
      clazz = JClass.ForName("java/util/RandomAccessSubList");
      subList_mid0 = clazz.GetMethod("subList", "(II)Ljava/util/List;");
    }

    protected RandomAccessSubList(JConstructor ctr, params object[] args)
      : base(ctr, args) { }

    public RandomAccessSubList(JObject other)
      : base(other) { }

    /// <summary>
    /// Calls the subList handle from java/util/RandomAccessSubList and wraps the result as a List
    /// through ListJNIImpl.
    /// </summary>
    public override List subList(int arg0, int arg1)
    {
      return (new ListJNIImpl(subList_mid0.CallObject(this, arg0, arg1)));
    }

  }  // RandomAccessSubList

}  // java.util
