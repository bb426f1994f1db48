/*
 * Exposes a Java NavigableSet to C# through JNI: each C# instance holds a reference to a Java
 * object, and every set operation is forwarded to the matching Java method. The static constructor
 * resolves the Java interface once and caches a method handle for each operation by name and JNI
 * signature. The instance methods then only invoke those cached handles on this and turn what
 * comes back into C# values. Object results are wrapped in java.lang.Object, set views in
 * NavigableSetJNIImpl or SortedSetJNIImpl, and iterators in IteratorJNIImpl, while boolean and int
 * results come straight from CallBoolean or CallInt.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace java.util {

  public sealed class NavigableSetJNIImpl : java.lang.Object, NavigableSet {

    /// <summary>
    /// Handle for the Java interface, shared by every instance and also returned by the JClass
    /// property.
    /// </summary>
    static readonly JClass    clazz;
    /// <summary>
    /// Cached method handles, one per Java overload; the numeric suffix keeps overloads such as the
    /// two headSet forms apart, and each field is used by exactly one wrapper method below.
    /// </summary>
    static readonly JMethod   iterator_mid0, floor_mid1, descendingIterator_mid2, pollFirst_mid3, pollLast_mid4, headSet_mid5, headSet_mid6, subSet_mid7, subSet_mid8, tailSet_mid9, tailSet_mid10, lower_mid11, ceiling_mid12, descendingSet_mid13, higher_mid14, last_mid15, first_mid16, comparator_mid17, add_mid18, remove_mid19, equals_mid20, hashCode_mid21, clear_mid22, contains_mid23, isEmpty_mid24, size_mid25, toArray_mid26, toArray_mid27, addAll_mid28, containsAll_mid29, removeAll_mid30, retainAll_mid31;

    /// <summary>
    /// Runs once before the type is first used, so every wrapper method can rely on the handles
    /// being resolved; if a lookup throws, the type initializer fails and the type cannot be used.
    /// </summary>
    static NavigableSetJNIImpl()
    {
      clazz = JClass.ForName("java/util/NavigableSet");
      // Signatures follow JNI descriptor syntax, with the arguments in parentheses and then the
      // return type, so ()Ljava/util/Iterator; takes nothing and returns an Iterator.
      iterator_mid0 = clazz.GetMethod("iterator",
        "()Ljava/util/Iterator;");
      floor_mid1 = clazz.GetMethod("floor",
        "(Ljava/lang/Object;)Ljava/lang/Object;");
      descendingIterator_mid2 = clazz.GetMethod("descendingIterator",
        "()Ljava/util/Iterator;");
      pollFirst_mid3 = clazz.GetMethod("pollFirst",
        "()Ljava/lang/Object;");
      pollLast_mid4 = clazz.GetMethod("pollLast",
        "()Ljava/lang/Object;");
      // The two headSet overloads differ only by descriptor: the one with Z, a Java boolean for
      // inclusiveness, returns NavigableSet, while the one-argument form returns SortedSet; subSet
      // and tailSet are split the same way.
      headSet_mid5 = clazz.GetMethod("headSet",
        "(Ljava/lang/Object;Z)Ljava/util/NavigableSet;");
      headSet_mid6 = clazz.GetMethod("headSet",
        "(Ljava/lang/Object;)Ljava/util/SortedSet;");
      subSet_mid7 = clazz.GetMethod("subSet",
        "(Ljava/lang/Object;ZLjava/lang/Object;Z)Ljava/util/NavigableSet;");
      subSet_mid8 = clazz.GetMethod("subSet",
        "(Ljava/lang/Object;Ljava/lang/Object;)Ljava/util/SortedSet;");
      tailSet_mid9 = clazz.GetMethod("tailSet",
        "(Ljava/lang/Object;Z)Ljava/util/NavigableSet;");
      tailSet_mid10 = clazz.GetMethod("tailSet",
        "(Ljava/lang/Object;)Ljava/util/SortedSet;");
      lower_mid11 = clazz.GetMethod("lower",
        "(Ljava/lang/Object;)Ljava/lang/Object;");
      ceiling_mid12 = clazz.GetMethod("ceiling",
        "(Ljava/lang/Object;)Ljava/lang/Object;");
      descendingSet_mid13 = clazz.GetMethod("descendingSet",
        "()Ljava/util/NavigableSet;");
      higher_mid14 = clazz.GetMethod("higher",
        "(Ljava/lang/Object;)Ljava/lang/Object;");
      last_mid15 = clazz.GetMethod("last",
        "()Ljava/lang/Object;");
      first_mid16 = clazz.GetMethod("first",
        "()Ljava/lang/Object;");
      comparator_mid17 = clazz.GetMethod("comparator",
        "()Ljava/util/Comparator;");
      add_mid18 = clazz.GetMethod("add",
        "(Ljava/lang/Object;)Z");
      remove_mid19 = clazz.GetMethod("remove",
        "(Ljava/lang/Object;)Z");
      equals_mid20 = clazz.GetMethod("equals",
        "(Ljava/lang/Object;)Z");
      hashCode_mid21 = clazz.GetMethod("hashCode",
        "()I");
      clear_mid22 = clazz.GetMethod("clear",
        "()V");
      contains_mid23 = clazz.GetMethod("contains",
        "(Ljava/lang/Object;)Z");
      isEmpty_mid24 = clazz.GetMethod("isEmpty",
        "()Z");
      size_mid25 = clazz.GetMethod("size",
        "()I");
      toArray_mid26 = clazz.GetMethod("toArray",
        "()[Ljava/lang/Object;");
      toArray_mid27 = clazz.GetMethod("toArray",
        "([Ljava/lang/Object;)[Ljava/lang/Object;");
      addAll_mid28 = clazz.GetMethod("addAll",
        "(Ljava/util/Collection;)Z");
      containsAll_mid29 = clazz.GetMethod("containsAll",
        "(Ljava/util/Collection;)Z");
      removeAll_mid30 = clazz.GetMethod("removeAll",
        "(Ljava/util/Collection;)Z");
      retainAll_mid31 = clazz.GetMethod("retainAll",
        "(Ljava/util/Collection;)Z");
    }

    /// <summary>
    /// Wraps an existing Java reference and creates no Java object, so whatever produced the
    /// reference decides which set implementation backs this wrapper.
    /// </summary>
    public NavigableSetJNIImpl(JObject other) : base(other)
    {}

    /// <summary>
    /// The new modifier hides the inherited JClass member, so code naming this type gets the
    /// NavigableSet interface handle.
    /// </summary>
    public static new JClass JClass => clazz;

    //-------- iterator --------
    public Iterator iterator() {
      // Each call returns a fresh C# wrapper around a new Java iterator; the iteration state lives
      // in the Java object.
      return new IteratorJNIImpl(
        iterator_mid0.CallObject(this));
    }
    //-------- floor --------
    public java.lang.Object floor(java.lang.Object arg0) {
      // floor, lower, ceiling and higher all pass the probe element through unchanged and wrap the
      // Java result as a plain java.lang.Object, whatever its Java type.
      return new java.lang.Object(
        floor_mid1.CallObject(this, arg0));
    }
    //-------- descendingIterator --------
    public Iterator descendingIterator() {
      return new IteratorJNIImpl(
        descendingIterator_mid2.CallObject(this));
    }
    //-------- pollFirst --------
    public java.lang.Object pollFirst() {
      return new java.lang.Object(
        pollFirst_mid3.CallObject(this));
    }
    //-------- pollLast --------
    public java.lang.Object pollLast() {
      return new java.lang.Object(
        pollLast_mid4.CallObject(this));
    }
    //-------- headSet --------
    public NavigableSet headSet(java.lang.Object arg0, bool arg1) {
      // The returned view is wrapped as NavigableSetJNIImpl, so navigation calls chain; for
      // example, headSet(x, true).descendingSet() makes two JNI calls and creates two wrappers.
      return new NavigableSetJNIImpl(
        headSet_mid5.CallObject(this, arg0, arg1));
    }
    //-------- headSet --------
    public SortedSet headSet(java.lang.Object arg0) {
      // This overload's descriptor only promises a SortedSet, so the narrower SortedSetJNIImpl
      // wrapper is used.
      return new SortedSetJNIImpl(
        headSet_mid6.CallObject(this, arg0));
    }
    //-------- subSet --------
    public NavigableSet subSet(java.lang.Object arg0, bool arg1, java.lang.Object arg2, bool arg3) {
      return new NavigableSetJNIImpl(
        subSet_mid7.CallObject(this, arg0, arg1, arg2, arg3));
    }
    //-------- subSet --------
    public SortedSet subSet(java.lang.Object arg0, java.lang.Object arg1) {
      return new SortedSetJNIImpl(
        subSet_mid8.CallObject(this, arg0, arg1));
    }
    //-------- tailSet --------
    public NavigableSet tailSet(java.lang.Object arg0, bool arg1) {
      return new NavigableSetJNIImpl(
        tailSet_mid9.CallObject(this, arg0, arg1));
    }
    //-------- tailSet --------
    public SortedSet tailSet(java.lang.Object arg0) {
      return new SortedSetJNIImpl(
        tailSet_mid10.CallObject(this, arg0));
    }
    //-------- lower --------
    public java.lang.Object lower(java.lang.Object arg0) {
      return new java.lang.Object(
        lower_mid11.CallObject(this, arg0));
    }
    //-------- ceiling --------
    public java.lang.Object ceiling(java.lang.Object arg0) {
      return new java.lang.Object(
        ceiling_mid12.CallObject(this, arg0));
    }
    //-------- descendingSet --------
    public NavigableSet descendingSet() {
      return new NavigableSetJNIImpl(
        descendingSet_mid13.CallObject(this));
    }
    //-------- higher --------
    public java.lang.Object higher(java.lang.Object arg0) {
      return new java.lang.Object(
        higher_mid14.CallObject(this, arg0));
    }
    //-------- last --------
    public java.lang.Object last() {
      return new java.lang.Object(
        last_mid15.CallObject(this));
    }
    //-------- first --------
    public java.lang.Object first() {
      return new java.lang.Object(
        first_mid16.CallObject(this));
    }
    //-------- comparator --------
    public Comparator comparator() {
      // A set using natural ordering returns null from Java, which comes back as null.
      var result = comparator_mid17.CallObject(this);
      return result == null ? null : new ComparatorJNIImpl(result);
    }
    //-------- add --------
    public bool add(java.lang.Object arg0) {
      // Primitive results need no wrapper, because CallBoolean hands back the Java boolean as a C#
      // bool.
      return
        add_mid18.CallBoolean(this, arg0);
    }
    //-------- remove --------
    public bool remove(java.lang.Object arg0) {
      return
        remove_mid19.CallBoolean(this, arg0);
    }
    //-------- equals --------
    public bool equals(java.lang.Object arg0) {
      return
        equals_mid20.CallBoolean(this, arg0);
    }
    //-------- hashCode --------
    public int hashCode() {
      return
        hashCode_mid21.CallInt(this);
    }
    //-------- clear --------
    public void clear() {
      clear_mid22.CallVoid(this);
    }
    //-------- contains --------
    public bool contains(java.lang.Object arg0) {
      return
        contains_mid23.CallBoolean(this, arg0);
    }
    //-------- isEmpty --------
    public bool isEmpty() {
      return
        isEmpty_mid24.CallBoolean(this);
    }
    //-------- size --------
    public int size() {
      return
        size_mid25.CallInt(this);
    }
    //-------- toArray --------
    public java.lang.Object[] toArray() {
      // The returned Java array reference is wrapped in JObjectArray, and its Elements are cast to
      // java.lang.Object[].
      return (java.lang.Object[])new JObjectArray(
        toArray_mid26.CallObject(this))
        .Elements;
    }
    //-------- toArray --------
    public java.lang.Object[] toArray(java.lang.Object[] arg0) {
      // arg0 goes into its own object array so the Java array reaches Java as one argument instead
      // of being taken as the whole argument list.
      return (java.lang.Object[])new JObjectArray(
        toArray_mid27.CallObject(this, new object[] { arg0 }))
        .Elements;
    }
    //-------- addAll --------
    public bool addAll(Collection arg0) {
      // The Collection argument is passed as is, and the whole bulk operation runs inside Java in
      // a single call.
      return
        addAll_mid28.CallBoolean(this, arg0);
    }
    //-------- containsAll --------
    public bool containsAll(Collection arg0) {
      return
        containsAll_mid29.CallBoolean(this, arg0);
    }
    //-------- removeAll --------
    public bool removeAll(Collection arg0) {
      return
        removeAll_mid30.CallBoolean(this, arg0);
    }
    //-------- retainAll --------
    public bool retainAll(Collection arg0) {
      return
        retainAll_mid31.CallBoolean(this, arg0);
    }
  }
}
