// Stand-in for SharpShell's SharpShell.Attributes.COMServerAssociationAttribute and AssociationType:
// tells the shell (here: the srm stand-in and the host example) which items a server class serves.
using System;
using System.Collections.Generic;

namespace SharpShell.Attributes
{
    /// <summary>What kind of shell items a server is associated with.</summary>
    public enum AssociationType
    {
        /// <summary>The classes of the given file extensions (e.g. ".ocpt").</summary>
        ClassOfExtension,
        /// <summary>Every file.</summary>
        AllFiles,
        /// <summary>Every file and every folder.</summary>
        AllFilesAndFolders
    }

    [AttributeUsage(AttributeTargets.Class, AllowMultiple = true)]
    public sealed class COMServerAssociationAttribute : Attribute
    {
        public COMServerAssociationAttribute(AssociationType associationType, params string[] associations)
        {
            AssociationType = associationType;
            Associations = associations ?? new string[0];
        }

        public AssociationType AssociationType { get; private set; }

        public IEnumerable<string> Associations { get; private set; }
    }
}
