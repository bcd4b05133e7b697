-- The table of the records; its name is the one given as "Nom de la table" in the database dialog.
CREATE TABLE IF NOT EXISTS cumulus (
  packedTime BIGINT NOT NULL PRIMARY KEY,
  recdate BIGINT, recdateTZ BIGINT, archiveInterval INT,
  outsideTemp FLOAT, hiOutsideTemp FLOAT, lowOutsideTemp FLOAT, outsideHum FLOAT, prose FLOAT,
  windSpeed FLOAT, hiWindSpeed FLOAT, windDirection FLOAT, hiRainRate FLOAT,
  sealevelpressure FLOAT, pressure FLOAT, insideTemp FLOAT, insideHum FLOAT,
  rain_total FLOAT, rain FLOAT, rain_daily FLOAT, windchill FLOAT, outheatindex FLOAT, UV FLOAT, solarRad FLOAT, ET FLOAT,
  virtualtemperature FLOAT, heatingDegreeDays FLOAT, coolingDegreeDays FLOAT
);
