' JMPUB: the shared library every part calls.
Friend Module Placeholder
End Module
