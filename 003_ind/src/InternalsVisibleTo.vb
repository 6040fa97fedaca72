' Los tests (tests/Security.Tests) manejan los controles Friend de formularios y controles.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("Security.Tests")>
