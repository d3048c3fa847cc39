<?xml version="1.0" encoding="utf-8"?>
<!-- The client file handed to Trigold (TrigoldApplication.PXIOptions): the client's data set as written, unchanged. -->
<xsl:stylesheet version="1.0" xmlns:xsl="http://www.w3.org/1999/XSL/Transform">
  <xsl:template match="/">
    <xsl:copy-of select="."/>
  </xsl:template>
</xsl:stylesheet>
