' Placeholder so the stand-in library builds; the stand-ins themselves live beside this file.
