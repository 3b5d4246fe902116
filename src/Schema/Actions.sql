-- Corporate actions, in neq.sdf and nfut.sdf: the columns of the Actions TableAdapters.
CREATE TABLE Actions (
    ExDate DATETIME NOT NULL,
    Symbol NVARCHAR(10) NOT NULL,
    Series NVARCHAR(2) NOT NULL,
    CAType INT NOT NULL,
    BonusNumerator INT NOT NULL,
    BonusDenominator INT NOT NULL,
    OldFaceValue INT NOT NULL,
    NewFaceValue INT NOT NULL,
    Dividend INT NOT NULL,
    Interest INT NOT NULL,
    RightsNumerator INT NOT NULL,
    RightsDenominator INT NOT NULL,
    RightsPremium INT NOT NULL,
    Effected INT NOT NULL,
    ISIN NVARCHAR(12) NOT NULL,
    Purpose NVARCHAR(256) NOT NULL,
    Status INT NOT NULL,
    FaceValue INT NOT NULL,
    RecordDate DATETIME NOT NULL,
    PRIMARY KEY (ExDate, Symbol, Series)
);
