-- The CadNorm aliases that the openings (030 CsAcPercement, CFAcPercement) name by default: the opening, its
-- label and its dimension, for horizontal/vertical (HV), horizontal (H) and vertical (V) openings, each on a
-- layer of its own name (the other columns keep their defaults).
INSERT INTO [CadNorm_Alias] ([AliasName], [LayerName]) VALUES
    ('PER_HV', 'PER_HV'), ('PER_ETI_HV', 'PER_ETI_HV'), ('PER_COT_HV', 'PER_COT_HV'),
    ('PER_H', 'PER_H'), ('PER_ETI_H', 'PER_ETI_H'), ('PER_COT_H', 'PER_COT_H'),
    ('PER_V', 'PER_V'), ('PER_ETI_V', 'PER_ETI_V'), ('PER_COT_V', 'PER_COT_V');
