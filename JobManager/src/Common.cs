/*
 * Stores compressed byte payloads for instructions in one append-only file per batch, kept in a
 * Blobs folder under the application data folder. A shared dictionary holds at most one open
 * handle per batch ID, with a reference count. openStream and closeStream must be paired. A
 * batch's stream has to be open before any write, and reads need it open unless autoOpenClose is
 * set. Each write appends its payload and records the start offset and compressed length on the
 * instruction; the matching read seeks there and decompresses. Init creates the dialog exception
 * object and hands the project conversion function to JobProjectConvert.
 */
using System;
using System.Collections.Generic;
using GalleNix;
using System.IO;
using System.Reflection;
using System.ComponentModel;
using System.Data.Entity;

namespace JobManager
{
    public class Common
    {
        /// <summary>
        /// Directory holding the executing assembly, which is not necessarily the current working
        /// directory.
        /// </summary>
        internal static readonly string ApplicationLocation = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
        
        /// <summary>
        /// One entry per batch ID. An entry exists only while its file is open, and its Count is
        /// the number of openStream calls not yet matched by closeStream.
        /// </summary>
        private static Dictionary<Int64, Stream> streams = new Dictionary<Int64, Stream>();
        
        private const String BLOB = "BLOB";
        private const String META = "META";
        private const String FIELDS = "FIELDS";
        private const String RESPONSE = "RESPONSE";

        private static DialogException m_DialogException;

        // Created on first use (by the dialogs' error handlers) when no host has called Init.
        internal static DialogException Dialog_Exception
        {
            get { return m_DialogException ?? (m_DialogException = new DialogException()); }
            private set { m_DialogException = value; }
        }

        /// <summary>
        /// Signature of the project conversion routine that Init passes on to
        /// JobProjectConvert.SetConversionFunction.
        /// </summary>
        public delegate Database_Editor.ConversionBase.conversionResult convertProjectFunctionPtr(BackgroundWorker worker, Database.IProject projectToConvert, String targetScaleType, String targetVersion);

        public static void Init(convertProjectFunctionPtr projectConversioFunctionPtr)
        {
            // Always a fresh instance, replacing any one the getter created lazily before Init
            // ran.
            Dialog_Exception = new DialogException();
            JobProjectConvert.SetConversionFunction(projectConversioFunctionPtr);
        }
         
        public static void openStream(Int64 batchId)
        {
            Int64 key = batchId;
            
            // A second open of the same batch only raises the count and does not reopen the file.
            // For example, two opens give Count 2, and two closeStream calls are needed before the
            // file is closed.
            if (streams.ContainsKey(key))
            {
                Stream AddrTableBlock = streams[key];
                AddrTableBlock.Count += 1;
            }
            else
            {
                // The file name is the batch ID itself, so every payload written for that batch
                // goes into this one file.
                String fullpath = Path.Combine(IniFile.GetAppDataFolder(), "Blobs", key.ToString());
                
                streams[key] = new Stream(key, fullpath);
            }
        }
        
        public static void closeStream(Int64 batchId)
        {
            Int64 key = batchId;
            
            if (streams.ContainsKey(key))
            {
                Stream AddrTableBlock = streams[key];
                
                // Closing an unknown batch does nothing. The last close (Count 1) closes the
                // reader, writer and file and drops the entry, so a later open reopens the file.
                if (AddrTableBlock.Count > 1)
                    AddrTableBlock.Count -= 1;
                else {
                    AddrTableBlock.Close();
                    streams.Remove(key);
                }
            }
        }

        public static void deleteStream(Int64 batchId)
        {
            Int64 key = batchId;

            // Deletion ignores the count and closes the file even if other callers still have it
            // open.
            if (streams.ContainsKey(key))
            {
                Stream AddrTableBlock = streams[key];
                
                AddrTableBlock.Close();
                  
                streams.Remove(key);
            }

            String fullpath = Path.Combine(IniFile.GetAppDataFolder(), "Blobs", key.ToString());
            
            // File.Delete does not throw when the file does not exist, so deleting a batch that
            // never wrote anything is not an error.
            File.Delete(fullpath);
        }
        
        /// <summary>
        /// Records where the compressed bytes begin and their compressed length on the
        /// instruction; the same pattern follows for meta, fields and response.
        /// </summary>
        public static void writeBlob(DB.INSTRUCTION instruction, byte[] bytes)
        {
            Int64 start;
            Int64 length;
            
            write(instruction.BATCH.ID, bytes, out start, out length);
            
            instruction.BLOB_START  = start;
            instruction.BLOB_LENGTH = length;
        }

        public static void writeMeta(DB.INSTRUCTION instruction, byte[] bytes)
        {
            Int64 start;
            Int64 length;
            
            write(instruction.BATCH.ID, bytes, out start, out length);
            
            instruction.META_START = start;
            instruction.META_LENGTH = length;
        }
        
        public static void writeFields(DB.INSTRUCTION instruction, byte[] bytes)
        {
            Int64 start;
            Int64 length;
            
            write(instruction.BATCH.ID, bytes, out start, out length);
            
            instruction.FIELDS_START = start;
            instruction.FIELDS_LENGTH = length;
        }

        public static void writeResponse(DB.INSTRUCTION instruction, byte[] bytes)
        {
            Int64 start;
            Int64 length;

            write(instruction.BATCH.ID, bytes, out start, out length);

            instruction.RESPONSE_START = start;
            instruction.RESPONSE_LENGTH = length;
        }

        private static void write(Int64 key, byte[] bytes, out Int64 start, out Int64 length)
        {
            if (streams.ContainsKey(key))
            {
                Stream AddrTableBlock = streams[key];
                BinaryWriter writer = AddrTableBlock.Writer;
                
                // Reader and writer share one FileStream, so an earlier read may have left the
                // position mid-file. Seeking to the end keeps every write an append and stops it
                // from overwriting earlier payloads.
                writer.BaseStream.Seek(0, SeekOrigin.End);
                
                start = writer.BaseStream.Position;
                // length is the compressed size, matching the bytes on disk that read takes back.
                byte[] compressed = GalleNix.Common.Compress(bytes);
                length = compressed.Length;
                
                // Write(byte[]) stores the raw bytes with no length prefix, so the length kept on
                // the instruction is the only record of where a payload ends.
                writer.Write(compressed);
                
            } else
                throw new ApplicationException("Unknown key");
        }

        public static byte[] readResponse(DB.INSTRUCTION instruction, bool autoOpenClose = false)
        {
            return read(instruction.BATCH.ID, instruction.RESPONSE_START, instruction.RESPONSE_LENGTH, autoOpenClose);
        }
        
        public static byte[] readBlob(DB.INSTRUCTION instruction, bool autoOpenClose = false)
        {
            return read(instruction.BATCH.ID, instruction.BLOB_START, instruction.BLOB_LENGTH, autoOpenClose);
        }

        public static byte[] readMeta(DB.INSTRUCTION instruction, bool autoOpenClose = false)
        {
            return read(instruction.BATCH.ID, instruction.META_START, instruction.META_LENGTH, autoOpenClose);
        }
        
        public static byte[] readFields(DB.INSTRUCTION instruction, bool autoOpenClose = false)
        {
            return read(instruction.BATCH.ID, instruction.FIELDS_START, instruction.FIELDS_LENGTH, autoOpenClose);
        }
        
        private static byte[] read(Int64 key, Int64 start, Int64 length, bool autoOpenClose = false)
        {
            try {
                
                // If the batch is already open, this open only raises the count and the close in
                // finally lowers it again, leaving the caller's file open. Otherwise the file is
                // opened just for this read.
                if (autoOpenClose)
                    openStream(key);
                
                if (streams.ContainsKey(key)) {
                    Stream AddrTableBlock = streams[key];
                    BinaryReader reader = AddrTableBlock.Reader;
                    
                    // buffer doesn't need to be initialized because everything gets filled in
                    byte[] bytes = new byte[length];
                    
                    // Seeking from the beginning to the recorded start is needed because the
                    // shared position may be anywhere after earlier writes or reads.
                    reader.BaseStream.Seek(start, SeekOrigin.Begin);
                
                    reader.Read(bytes, 0, (int) length);
                    
                    return GalleNix.Common.Decompress(bytes);
                } else
                    throw new ApplicationException("Unknown key");
                
            } finally {
                
                // Runs even when reading or decompressing throws, so an automatic open is always
                // balanced by a close.
                if (autoOpenClose)
                    closeStream(key);
            }
        }

        /// <summary>
        /// One batch file opened for both reading and writing, plus the reference count used by
        /// openStream and closeStream.
        /// </summary>
        private class Stream
        {
            private FileStream fileStream;

            public BinaryWriter Writer { get; set; }
            public BinaryReader Reader { get; set; }
            public int Count { get; set; }

            public Stream(Int64 key, String fullpath)
            {
                String dir = Path.GetDirectoryName(fullpath);
                
                if (!Directory.Exists(dir))
                    Directory.CreateDirectory(dir);
                
                // OpenOrCreate reuses an existing batch file, so payloads written earlier stay
                // readable at their recorded offsets.
                fileStream = File.Open(fullpath, FileMode.OpenOrCreate);
                Reader = new BinaryReader(fileStream);
                Writer = new BinaryWriter(fileStream);
                Count = 1;
            }

            public void Close()
            {
                Reader.Close();
                Writer.Close();
                fileStream.Close();
                // Count 0 marks the wrapper as closed; both callers remove it from the dictionary
                // right after this.
                Count = 0;
            }
        }
    }
}
